' Watches a local folder for PDF files and uploads them over FTP into a remote folder named after
' the C: volume serial number. Form1_Load takes the activation string from settings and passes it
' to RijndaelSimple.Decrypt. The decrypted fields decide whether polling starts and supply the FTP
' credentials. Timer1_Tick finds the PDFs and hands them to UploadPdfs on a background task. That
' task logs through SafeAppend and restarts the timer through SafeEnableTimer, because both
' controls belong to the UI thread.
Imports System.IO
Imports System.Management
Imports WinSCP
Imports System.Net
Public Class Form1
    ''' <summary>
    ''' Set once in Form1_Load and later read by the upload task as the remote folder name.
    ''' </summary>
    Private volsno As String
    Dim appPath As String = My.Application.Info.DirectoryPath
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If My.Settings.qrconfig = 0 Then
            Try
                ' The pipe-split values overwrite the same two settings on each line, so the last
                ' line of the file wins. A missing or short file is silently ignored.
                For Each line As String In File.ReadLines(appPath & "\" + "qrconfig.txt")
                    Dim Squery As String
                    Squery = line
                    Dim dataArray As String() = Squery.Split(New String() {"|"}, StringSplitOptions.None)
                    My.Settings.ackey = dataArray(0)
                    My.Settings.instance = dataArray(1)
                    My.Settings.Save()
                Next
            Catch ex As Exception
            End Try
        End If
        ' Create a Management Object for the C: drive
        Dim disk As New ManagementObject( _
            String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        disk.Get()
        ' Read and display the serial number
        volsno = disk("VolumeSerialNumber").ToString
        ' The window title holds the serial, and the activation check below compares against that
        ' title.
        Me.Text = volsno

        Dim CurrentDateTime As Date = DateTime.Now
        Try
            Dim Squery As String
            Squery = RijndaelSimple.Decrypt(My.Settings.ackey)
            ' The decrypted text is slash-separated: index 1 is the validity date, 2 the machine
            ' serial, 3 the FTP user and 4 the FTP password.
            Dim dataArray As String() = Squery.Split(New String() {"/"}, StringSplitOptions.None)
            lblvalidity.Text = dataArray(1)
            lblmacid.Text = dataArray(2)
            txtftpid.Text = dataArray(3)
            txtftppassword.Text = dataArray(4)
            cmbftpserver.Text = My.Settings.server
            chkexplicit.CheckState = My.Settings.Explicit
            CheckBox1.CheckState = My.Settings.qrconfig
        Catch ex As Exception
            ' Any decrypt or parse failure makes the validity today, so the checks below still
            ' have a value to compare.
            lblvalidity.Text = DateTime.Now
        End Try

        Dim sDate As String = CurrentDateTime.ToString("yyyy-MM-dd") 'startdate
        ' This is a text comparison, so it orders dates correctly only when the validity text also
        ' uses the yyyy-MM-dd form.
        If sDate > lblvalidity.Text Then
            MsgBox("Important updates are pending in software. Please contact admin and update immediately." + System.Environment.NewLine + "(सॉफ्टवेयर में महत्वपूर्ण अपडेट लंबित हैं। कृपया व्यवस्थापक से संपर्क करें और तुरंत अपडेट करें।)", , "Update")
            Panel1.Visible = True
        Else
            Dim ed As Date
            ed = lblvalidity.Text
            ' The count includes the validity day itself, and any count below 8 triggers the
            ' reminder.
            Dim n As Integer = DateDiff(DateInterval.Day, CurrentDateTime, ed) + 1
            If n < 8 Then
                MsgBox("Important updates are available in software. Please contact admin and update your software within " & n & " days. " + System.Environment.NewLine + "(सॉफ्टवेयर में महत्वपूर्ण अपडेट उपलब्ध हैं। कृपया व्यवस्थापक से संपर्क करें और " & n & " दिनों के भीतर अपने सॉफ़्टवेयर को अपडेट करें।)", , "Update")
            End If
            ' Activation holds only when the serial inside the decrypted key matches this
            ' machine's C: serial.
            If lblmacid.Text <> Me.Text Then
                MsgBox("Invalid Activation Code, Please Contact Admin.")
                Panel1.Visible = True
            Else
                txtfooter.Text = My.Settings.ackey
                txtexportpath.Text = My.Settings.instance
                cmbftpserver.Text = My.Settings.server
                GroupBox1.Enabled = True
                Panel1.Visible = False
                ' Polling for PDFs starts only on this fully valid path.
                Timer1.Enabled = True
            End If

        End If
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        My.Settings.ackey = txtfooter.Text
        My.Settings.instance = txtexportpath.Text
        My.Settings.server = cmbftpserver.Text
        My.Settings.Explicit = chkexplicit.CheckState
        My.Settings.qrconfig = CheckBox1.CheckState
        My.Settings.Save()
        MsgBox("Please Restart Software..")
        End
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim files As List(Of String)
        ' A missing or unreachable export folder is logged, and the next tick looks again.
        Try
            files = Directory.EnumerateFiles(My.Settings.instance, "*.pdf").ToList
        Catch ex As Exception
            SafeAppend("Error: " & ex.Message)
            Return
        End Try
        If files.Count = 0 Then
            Return
        End If

        If Not HaveInternetConnection() Then
            SafeAppend("Server not connected. ")
            Return
        End If

        ' The timer stays off while an upload runs so overlapping ticks cannot upload the same
        ' files twice; UploadPdfs turns it back on in its Finally block.
        Timer1.Enabled = False
        Task.Factory.StartNew(Sub() UploadPdfs(files))
    End Sub
    ' This runs on a task's thread, so the user and password boxes are read on the UI thread.
    Private Sub UploadPdfs(files As List(Of String))
        Try
            Dim ftpOptions As New SessionOptions With {
                    .Protocol = Protocol.Ftp,
                    .HostName = My.Settings.server,
                    .UserName = Invoke(New Func(Of String)(Function() txtftpid.Text)),
                    .Password = Invoke(New Func(Of String)(Function() txtftppassword.Text))
            }
            ' A setting of 0 selects explicit TLS; any other value leaves plain FTP.
            If My.Settings.Explicit = 0 Then
                ftpOptions.FtpSecure = FtpSecure.Explicit
            End If


            Using ftpSession As New Session
                ftpSession.Open(ftpOptions)

                Dim options As New TransferOptions() With {
                        .TransferMode = TransferMode.Binary
                    }

                For Each pdfFile As String In files
                    Dim location = "/" & volsno & "/"
                    ' The remove flag is False, so the local file is deleted below only after a
                    ' successful result.
                    Dim result = ftpSession.PutFiles(pdfFile, location, False, options)
                    ' Check throws on a failed transfer, which jumps to the Catch and leaves the
                    ' rest of the files for a later tick.
                    result.Check()

                    If result.IsSuccess Then
                        SafeAppend(DateTime.Now.ToString("G") & " - " & "Uploaded: " & pdfFile)
                        File.Delete(pdfFile)
                    Else
                        SafeAppend(DateTime.Now.ToString("G") & " - " & "Failed:   " & pdfFile)
                    End If
                Next
            End Using

        Catch ex As Exception
            SafeAppend("Error: " & ex.Message)
        Finally
            SafeEnableTimer()
        End Try
    End Sub

    Private Sub SafeAppend(msg As String)
        If txtlog.InvokeRequired Then
            ' Off the UI thread, the method re-queues itself on the control's thread without
            ' waiting, then returns.
            txtlog.BeginInvoke(New Action(Of String)(AddressOf SafeAppend), msg)
            Return
        End If
        txtlog.AppendText(msg & Environment.NewLine)
    End Sub
    Private Sub SafeEnableTimer()

        If InvokeRequired Then
            ' Timer1 is a forms timer, so it is re-enabled on the UI thread.
            BeginInvoke(New Action(Sub() Timer1.Enabled = True))
            Return
        End If
        Timer1.Enabled = True
    End Sub

    Function HaveInternetConnection() As Boolean
        Try
            Using client = New WebClient()
                ' Opening the stream without an exception counts as connected; any exception
                ' returns False.
                Using webStream = client.OpenRead("http://clients3.google.com/generate_204")
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function
    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Shows the settings panel that Form1_Load also shows when activation fails.
        Panel1.Visible = True
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Panel1.Visible = False
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        If (FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            ' The chosen folder becomes the watched folder only after Button1 saves it and the
            ' program restarts.
            txtexportpath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

End Class
