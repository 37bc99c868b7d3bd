Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

' Encrypts and decrypts the program's stored codes (activation key, verification date) with
' Rijndael: a 256-bit key and the initial vector drawn from a pass phrase, the result as Base64 text.
Public Class RijndaelSimple
    Private Const passPhrase As String = "dorlavan-settings"
    Private Const saltValue As String = "lab-suite-salt"
    Private Const passwordIterations As Integer = 1000

    Public Shared Function Encrypt(plainText As String) As String
        Using cipher As Rijndael = CreateCipher(), memory As New MemoryStream
            Using crypto As New CryptoStream(memory, cipher.CreateEncryptor(), CryptoStreamMode.Write)
                Dim plainBytes As Byte() = Encoding.UTF8.GetBytes(plainText)
                crypto.Write(plainBytes, 0, plainBytes.Length)
            End Using
            Return Convert.ToBase64String(memory.ToArray())
        End Using
    End Function

    ' A blank text (no code stored yet) gives Nothing, as Registration's pp_filldetails expects.
    Public Shared Function Decrypt(cipherText As String) As String
        If cipherText = "" Then Return Nothing
        Using cipher As Rijndael = CreateCipher(),
              crypto As New CryptoStream(New MemoryStream(Convert.FromBase64String(cipherText)), cipher.CreateDecryptor(), CryptoStreamMode.Read),
              reader As New StreamReader(crypto, Encoding.UTF8)
            Return reader.ReadToEnd()
        End Using
    End Function

    Private Shared Function CreateCipher() As Rijndael
        Dim password As New Rfc2898DeriveBytes(passPhrase, Encoding.ASCII.GetBytes(saltValue), passwordIterations)
        Dim cipher As Rijndael = Rijndael.Create()
        cipher.Key = password.GetBytes(32)
        cipher.IV = password.GetBytes(16)
        Return cipher
    End Function
End Class
