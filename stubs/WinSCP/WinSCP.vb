' Stand-in for the WinSCP .NET assembly (WinSCPnet.dll), which no package registry serves. It holds
' only what pdfupload calls: a Session opened with SessionOptions puts local files into a remote
' folder through FluentFTP, over explicit FTPS when FtpSecure.Explicit is set and plain FTP otherwise.
' It accepts the server's TLS certificate as it comes (no fingerprint is given to check it against),
' and sends in binary, FluentFTP's default.
Imports System.IO
Imports FluentFTP

Public Enum Protocol
    Ftp
End Enum

Public Enum FtpSecure
    None
    Explicit
End Enum

Public Enum TransferMode
    Binary
End Enum

Public Class SessionOptions
    Public Property Protocol As Protocol
    Public Property HostName As String
    Public Property UserName As String
    Public Property Password As String
    Public Property FtpSecure As FtpSecure
End Class

Public Class TransferOptions
    Public Property TransferMode As TransferMode
End Class

Public Class TransferOperationResult
    Private ReadOnly failure As Exception

    Friend Sub New(failure As Exception)
        Me.failure = failure
    End Sub

    Public ReadOnly Property IsSuccess As Boolean
        Get
            Return failure Is Nothing
        End Get
    End Property

    ' Throws the failure of the transfer, if there was one.
    Public Sub Check()
        If failure IsNot Nothing Then Throw failure
    End Sub
End Class

Public Class Session
    Implements IDisposable

    Private client As FtpClient

    Public Sub Open(sessionOptions As SessionOptions)
        client = New FtpClient(sessionOptions.HostName, sessionOptions.UserName, sessionOptions.Password)
        If sessionOptions.FtpSecure = FtpSecure.Explicit Then
            client.Config.EncryptionMode = FtpEncryptionMode.Explicit
            client.Config.ValidateAnyCertificate = True
        End If
        client.Connect()
    End Sub

    ' A remote path ending in "/" is a folder: the file keeps its name there, and the folder is made if missing.
    Public Function PutFiles(localPath As String, remotePath As String, remove As Boolean, options As TransferOptions) As TransferOperationResult
        If remotePath.EndsWith("/") Then remotePath &= Path.GetFileName(localPath)
        Try
            If client.UploadFile(localPath, remotePath, FtpRemoteExists.Overwrite, True) <> FtpStatus.Success Then
                Throw New IOException("Upload of " & localPath & " failed.")
            End If
            If remove Then File.Delete(localPath)
            Return New TransferOperationResult(Nothing)
        Catch ex As Exception
            ' FluentFTP wraps the server's answer: the failure is that answer.
            Return New TransferOperationResult(If(ex.InnerException, ex))
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If client IsNot Nothing Then client.Dispose()
    End Sub
End Class
