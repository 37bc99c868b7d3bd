Imports System.IO
Imports System.Management
Imports System.Reflection
Imports System.Threading
Imports Xunit

' pdfupload's jobs. Uploads go to the FTP server that tests/run starts (tests/ftpserver, explicit FTPS
' required, user lab) in the folder FTPROOT. No activation key is made: the upload tests begin behind the
' check, with what a decoded key leaves (the FTP user and password labels) and the settings.
Public Class PdfUploadTests
    Implements IDisposable

    Private ReadOnly settings As pdfupload.My.MySettings = pdfupload.My.MySettings.Default
    Private ReadOnly kept As Object() = {settings.ackey, settings.instance, settings.server, settings.Explicit, settings.qrconfig}
    Private ReadOnly qrconfig As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "qrconfig.txt")
    Private ReadOnly export As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "pdfupload-export-" & Process.GetCurrentProcess().Id)).FullName
    Private ReadOnly remote As String = Path.Combine(Environment.GetEnvironmentVariable("FTPROOT"), Serial())

    ' No key, and the settings' default for QR config (read qrconfig.txt, empty as shipped).
    Public Sub New()
        settings.ackey = ""
        settings.qrconfig = 0
    End Sub

    ' The volume serial of drive C: on this machine, as Form1 reads it.
    Private Shared Function Serial() As String
        Dim disk As New ManagementObject("win32_logicaldisk.deviceid=""C:""")
        disk.Get()
        Return disk("VolumeSerialNumber")
    End Function

    ' Puts back pdfupload's settings and qrconfig.txt, and clears the export and remote folders.
    Public Sub Dispose() Implements IDisposable.Dispose
        settings.ackey = kept(0)
        settings.instance = kept(1)
        settings.server = kept(2)
        settings.Explicit = kept(3)
        settings.qrconfig = kept(4)
        settings.Save()
        File.WriteAllText(qrconfig, "")
        Directory.Delete(export, True)
        If File.Exists(remote) Then File.Delete(remote)
        If Directory.Exists(remote) Then Directory.Delete(remote, True)
    End Sub

    Private Shared Function Start() As pdfupload.Form1
        Dim f = pdfupload.My.MyProject.Forms.Form1
        f.Show()
        Return f
    End Function

    ' Started without a key, then given what a decoded key and the settings give: server, user, export folder.
    Private Function BehindTheKey() As pdfupload.Form1
        Dim f = Start()
        f.txtftpid.Text = "lab"
        f.txtftppassword.Text = "lab"
        settings.server = Environment.GetEnvironmentVariable("FTPHOST")
        settings.instance = export
        settings.Explicit = 0
        Return f
    End Function

    Private Sub WriteExports(ParamArray names As String())
        For Each name In names
            File.WriteAllText(Path.Combine(export, name), "content of " & name)
        Next
    End Sub

    ' Pumps the form's messages until the condition holds (or 20 s have gone).
    Private Shared Sub PumpUntil(condition As Func(Of Boolean))
        Dim deadline = DateTime.Now.AddSeconds(20)
        Do Until condition() OrElse DateTime.Now > deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ' Runs Form1's UploadPdfs as an online tick does: on a task, with the export folder's PDFs and the timer off.
    Private Sub Upload(f As pdfupload.Form1)
        Dim files = Directory.EnumerateFiles(export, "*.pdf").ToList
        Dim uploadPdfs = GetType(pdfupload.Form1).GetMethod("UploadPdfs", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim upload = Task.Factory.StartNew(Sub() uploadPdfs.Invoke(f, {files}))
        PumpUntil(Function() upload.IsCompleted AndAlso f.Timer1.Enabled)
    End Sub

    Private Shared Function Log(f As pdfupload.Form1) As String()
        Return f.txtlog.Lines.Where(Function(line) line <> "").ToArray
    End Function

    <Fact>
    Public Sub Start_WithoutAKey_ShowsTheSettingsAndKeepsUploadOff()
        Using boxes As New MessageBoxes
            Dim f = Start()
            Assert.Equal(Serial(), f.Text)
            Assert.NotEmpty(boxes.Seen)
            Assert.True(f.Panel1.Visible)
            Assert.False(f.GroupBox1.Enabled)
            Assert.False(f.Timer1.Enabled)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Start_TakesKeyAndExportFolderFromQrConfigsLastLine_UnlessDisabled()
        File.WriteAllLines(qrconfig, {"first-key|D:\first", "last-key|" & export})
        Using boxes As New MessageBoxes
            settings.qrconfig = CheckState.Checked
            Start().Close()
            Assert.Equal("", settings.ackey)
            settings.qrconfig = CheckState.Unchecked
            Start().Close()
            settings.Reload()
            Assert.Equal("last-key", settings.ackey)
            Assert.Equal(export, settings.instance)
        End Using
    End Sub

    ' Save ends the program (End) once its notice is answered, which would end the test run as well: the
    ' click runs on a thread of its own, left unanswered at the notice and stopped there.
    <Fact>
    Public Sub SaveSettings_SavesThemAndAsksForARestart()
        Dim seen As String() = {}
        Dim clicker As New Thread(
            Sub()
                Using boxes As New MessageBoxes, stopper As New Windows.Forms.Timer With {.Interval = 50}
                    Dim f = Start()
                    Try
                        f.txtfooter.Text = "typed-key"
                        f.txtexportpath.Text = export
                        f.cmbftpserver.Text = Environment.GetEnvironmentVariable("FTPHOST")
                        f.chkexplicit.Checked = True
                        f.CheckBox1.Checked = True
                        boxes.Seen.Clear()
                        boxes.Answer = DialogResult.None
                        AddHandler stopper.Tick, Sub()
                                                     seen = boxes.Seen.Distinct.ToArray
                                                     If seen.Any Then Thread.CurrentThread.Abort()
                                                 End Sub
                        stopper.Start()
                        f.Button1.PerformClick()
                    Finally
                        f.Close()
                    End Try
                End Using
            End Sub)
        clicker.SetApartmentState(ApartmentState.STA)
        clicker.Start()
        Assert.True(clicker.Join(20000))
        Assert.Equal({"Please Restart Software.."}, seen)
        settings.Reload()
        Assert.Equal("typed-key", settings.ackey)
        Assert.Equal(export, settings.instance)
        Assert.Equal(Environment.GetEnvironmentVariable("FTPHOST"), settings.server)
        Assert.Equal(CheckState.Checked, CType(settings.Explicit, CheckState))
        Assert.Equal(CheckState.Checked, CType(settings.qrconfig, CheckState))
    End Sub

    <Fact>
    Public Sub SettingsLinksAndPlus_ShowAndHideThePanelAndChooseTheExportFolder()
        Using boxes As New MessageBoxes
            Dim f = Start()
            UtilityTests.Click(f.LinkLabel3)
            Assert.False(f.Panel1.Visible)
            UtilityTests.Click(f.LinkLabel2)
            Assert.True(f.Panel1.Visible)
            f.FolderBrowserDialog1.SelectedPath = export
            f.Button5.PerformClick()
            Assert.Equal(export, f.txtexportpath.Text)
            f.Close()
        End Using
    End Sub

    ' The server takes nothing but explicit FTPS.
    <Fact>
    Public Sub Upload_SendsEachPdfIntoTheSerialsFolder_DeletesAndLogsIt()
        WriteExports("1.pdf", "2.pdf")
        Using boxes As New MessageBoxes
            Dim f = BehindTheKey()
            Upload(f)
            Assert.Empty(Directory.GetFiles(export))
            Assert.Equal("content of 1.pdf", File.ReadAllText(Path.Combine(remote, "1.pdf")))
            Assert.Equal("content of 2.pdf", File.ReadAllText(Path.Combine(remote, "2.pdf")))
            Assert.Equal({"Uploaded: " & Path.Combine(export, "1.pdf"), "Uploaded: " & Path.Combine(export, "2.pdf")},
                         Log(f).Select(Function(line) line.Substring(line.IndexOf(" - ") + 3)).OrderBy(Function(line) line))
            Assert.True(f.Timer1.Enabled)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Upload_WhenTheTransferFails_LogsTheErrorAndKeepsTheFileForTheNextTick()
        WriteExports("1.pdf")
        File.WriteAllText(remote, "a file where the serial's folder goes")
        Using boxes As New MessageBoxes
            Dim f = BehindTheKey()
            Upload(f)
            Assert.StartsWith("Error: ", Log(f).Single)
            Assert.True(File.Exists(Path.Combine(export, "1.pdf")))
            Assert.True(f.Timer1.Enabled)
            f.Close()
        End Using
    End Sub

    ' A missing export folder is logged on each tick, and the ticks go on.
    <Fact>
    Public Sub Tick_WithTheExportFolderMissing_LogsTheErrorAndGoesOn()
        Using boxes As New MessageBoxes
            Dim f = BehindTheKey()
            settings.instance = Path.Combine(export, "missing")
            f.Timer1.Enabled = True
            PumpUntil(Function() f.txtlog.Text <> "")
            Assert.StartsWith("Error: ", Log(f).First)
            Assert.True(f.Timer1.Enabled)
            f.Close()
        End Using
    End Sub

    ' The connection probe asks an address on the internet, which this machine does not reach.
    <Fact>
    Public Sub Tick_WhenOffline_LogsServerNotConnectedAndKeepsTheFiles()
        WriteExports("1.pdf")
        Using boxes As New MessageBoxes
            Dim f = BehindTheKey()
            f.Timer1.Enabled = True
            PumpUntil(Function() f.txtlog.Text <> "")
            Assert.Equal("Server not connected.", Log(f).First.Trim)
            Assert.True(File.Exists(Path.Combine(export, "1.pdf")))
            Assert.True(f.Timer1.Enabled)
            f.Close()
        End Using
    End Sub
End Class
