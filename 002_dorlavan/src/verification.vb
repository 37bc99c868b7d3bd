Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Data.OleDb
Imports System.Management

Public Class verification
    ''' <summary>
    ''' Connection string built once in the Load handler and reused by last_verify; if Load fails
    ''' before setting it, every later verify attempt fails to open and lands in the error message.
    ''' </summary>
    Dim constring As String
   
    Private Sub verification_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim uridd As String = "http://labdata.example/dataconfig.txt"
            Dim content As String = ""
            Dim txt As String
            Dim request As WebRequest = WebRequest.Create(uridd)
            Dim response As WebResponse = request.GetResponse()
            Using reader As New StreamReader(response.GetResponseStream())
                content = reader.ReadToEnd()
                reader.Close()
            End Using
            ' The downloaded text is decrypted into a pipe-separated string holding the database
            ' name, user id and password, in that order.
            txt = RijndaelSimple.Decrypt(content)
            ' Fewer than three parts makes the indexing below throw, which the outer Catch reports
            ' with an empty message box.
            Dim spltxt() As String = txt.Split(New String() {"|"}, StringSplitOptions.None)
            constring = "Server='" & cmbserver.Text & "';Database='" & spltxt(0) & "';uid='" & spltxt(1) & "';pwd='" & spltxt(2) & "'"
            last_verify()
        Catch ex As Exception
            MsgBox("")
        End Try
    End Sub
    Sub last_verify()
        Dim chkcon As New SqlConnection
        Dim ExportDB As New SqlDataAdapter
        Dim query As String
        Dim ExportDT As DataTable = New DataTable
        ' The volume serial number of drive C serves as the machine id matched against the macid
        ' column.
        Dim mbo As ManagementObject = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        mbo.Get()
        Dim uniqueid As String = mbo("VolumeSerialNumber").ToString()
        Try
            chkcon.ConnectionString = constring
            chkcon.Open()
            ' The batch first pushes next_verify of the newest active row for this key and machine
            ' to 180 days from now (integer plus datetime adds days), then selects the matching
            ' rows newest first.
            query = "update tblkey set next_verify=(getdate()+180) where kid=(select top 1 kid FROM tblkey where uniqe_id=@keyid and macid=@macid and current_status='1' order by kid desc);select kid,actcode,uniqe_id,next_verify FROM tblkey where uniqe_id=@keyid and macid=@macid and current_status='1' order by kid desc"
            ExportDB.UpdateCommand = New SqlCommand(query, chkcon)
            ' An unset key id is sent as an empty string rather than Nothing.
            ExportDB.UpdateCommand.Parameters.AddWithValue("@keyid", If(My.Settings.keyid, ""))
            ExportDB.UpdateCommand.Parameters.AddWithValue("@macid", uniqueid)
            ExportDB.UpdateCommand.ExecuteNonQuery()
            ' Fill runs the same batch, so the update executes again before its select result
            ' fills the table.
            ExportDB.SelectCommand = New SqlCommand(query, chkcon)
            ExportDB.SelectCommand.Parameters.AddWithValue("@keyid", If(My.Settings.keyid, ""))
            ExportDB.SelectCommand.Parameters.AddWithValue("@macid", uniqueid)
            ExportDB.Fill(ExportDT)
            If ExportDT.Rows.Count <> 0 Then
                My.Settings.ackey = ExportDT.Rows(0).Item("actcode").ToString()
                Dim tmpdate As Date = ExportDT.Rows(0).Item("next_verify").ToString()
                Dim datestr As String = tmpdate.ToString("yyyy-MM-dd")
                ' The stored token encrypts "serial/yyyy-MM-dd" with the new expiry date, binding
                ' it to this disk.
                Dim datakey As String = RijndaelSimple.Encrypt(uniqueid & "/" & datestr)
                My.Settings.verifydate = datakey
                My.Settings.keyid = ExportDT.Rows(0).Item("uniqe_id").ToString()
                My.Settings.Save()
            Else
                ' No matching active row clears the activation code and key id and stamps today's
                ' date, so the stored expiry is immediate.
                My.Settings.ackey = ""
                Dim [cdate] As Date = Date.Now
                Dim datestr As String = [cdate].ToString("yyyy-MM-dd")
                Dim datakey As String = RijndaelSimple.Encrypt(uniqueid & "/" & datestr)
                My.Settings.verifydate = datakey
                My.Settings.keyid = ""
                My.Settings.Save()
            End If
            chkcon.Close()
            MsgBox("Activation key received.")
            ' The form closes only after a successful round trip; failures keep it open for
            ' another try.
            Me.Close()
        Catch ex As Exception
            If chkcon.State = ConnectionState.Open Then
                chkcon.Close()
            End If
            MsgBox("Error - check your internet connection & try again.", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btngetlicdetails_Click(sender As Object, e As EventArgs) Handles btngetlicdetails.Click
        last_verify()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Registration.Show()
    End Sub
End Class
