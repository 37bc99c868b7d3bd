Imports System.IO
Imports System.Security
Imports System.Security.Principal
Imports System.Timers
Imports System.Drawing.Printing
Imports System.Security.AccessControl
Imports Microsoft.Win32
Imports System.ServiceProcess



''' <summary>
''' Setup and maintenance form for the application's install folder. On load it shows four banner
''' images from the img subfolder, then applies three machine settings: a per-user short date
''' format, the system time zone, and Everyone full-control rules on the QR files. The buttons rerun
''' those settings, install or download SQL Express, install the Crystal Reports runtime, and
''' replace or blank the banner images. Long external work is run synchronously on the UI thread
''' while a loader form is shown from a second thread, and Finish is called on that loader on both
''' the success and failure paths. Every file path is built by appending a backslash-prefixed name
''' to appPath or to the folder in txtdatapath.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Folder holding the running executable. All img, config and database paths are concatenated
    ''' onto it, so they must start with a backslash.
    ''' </summary>
    Private appPath As String = My.Application.Info.DirectoryPath

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The image loads are outside any Try, so a missing or unreadable banner file makes Load
        ' fail before any of the settings below are applied. Each stream is closed right after
        ' loading so the file is not left open, which lets the replace and remove handlers
        ' overwrite the same path later.
        Dim fs_left As New FileStream(appPath & "\img\left.jpg", FileMode.Open, FileAccess.Read)
        pbleft.Image = Image.FromStream(fs_left)
        fs_left.Close()

        Dim fs_right As New FileStream(appPath & "\img\right.jpg", FileMode.Open, FileAccess.Read)
        pbright.Image = Image.FromStream(fs_right)
        fs_right.Close()

        Dim fs_header As New FileStream(appPath & "\img\header.jpg", FileMode.Open, FileAccess.Read)
        pbheader.Image = Image.FromStream(fs_header)
        fs_header.Close()

        Dim fs_footer As New FileStream(appPath & "\img\footer.jpg", FileMode.Open, FileAccess.Read)
        pbfooter.Image = Image.FromStream(fs_footer)
        fs_footer.Close()

        ' Gives the install and download handlers a default source folder, the executable's own
        ' directory, until Button5 or Button7 changes it.
        txtdatapath.Text = appPath

        ' Each setting has its own Try, so one failure shows its message and the later settings
        ' are still attempted.
        Try
            ' Registry.SetValue with a full key path creates the key if it is missing. Because it
            ' writes under HKEY_CURRENT_USER, it changes only the current user's short date
            ' format: two-digit day, two-digit month and four-digit year, separated by dashes.
            Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "dd-MM-yyyy")

        Catch ex As Exception
            MsgBox("Date time setting error.")
        End Try

        Try
            ' settimezone rethrows any failure, including a nonzero tzutil exit code, so this
            ' Catch is where that failure is reported.
            settimezone("India Standard Time")
        Catch ex As Exception
            MsgBox("Timezone setting error.")
        End Try

        Try
            GrantAccess(appPath & "\img\qrimage.png")
            GrantAccess(appPath & "\qrconfig.txt")

        Catch ex As Exception
            MsgBox("File Setting Error.")
        End Try


    End Sub

    ''' <summary>
    ''' Reads the ACL at fullPath, merges in an Allow rule giving the Everyone SID full control, and
    ''' writes the ACL back. ContainerInherit and ObjectInherit combined with NoPropagateInherit
    ''' mean the rule is inherited by direct children only. Any I/O or permission error is left for
    ''' the caller's Catch to handle.
    ''' </summary>
    Private Sub GrantAccess(fullPath As String)
        Dim dInfo As DirectoryInfo = New DirectoryInfo(fullPath)
        Dim dSecurity As DirectorySecurity = dInfo.GetAccessControl()
        dSecurity.AddAccessRule(New FileSystemAccessRule(New SecurityIdentifier(WellKnownSidType.WorldSid, Nothing), FileSystemRights.FullControl, InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, PropagationFlags.NoPropagateInherit, AccessControlType.Allow))
        dInfo.SetAccessControl(dSecurity)
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Try
            Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "dd-MM-yyyy")
            MsgBox("Date format set successfully.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Err")
        End Try

        Try
            settimezone("India Standard Time")
            MsgBox("Time Zone set successfully.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Err")
        End Try

    End Sub

    ''' <summary>
    ''' Unlike Form_Load, this also covers labdb.db. Because all three calls share one Try, a
    ''' failure on the first file stops the others from being attempted.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try
            GrantAccess(appPath & "\img\qrimage.png")
            GrantAccess(appPath & "\qrconfig.txt")
            GrantAccess(appPath & "\labdb.db")
            MsgBox("File permission set successfully.", MsgBoxStyle.Information)

        Catch ex As Exception
            MsgBox("Err")
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        install()
    End Sub

    ''' <summary>
    ''' Chooses the SQL Express installer by OS bitness from the folder in txtdatapath, so that
    ''' folder must already contain SQLEXPR_x64_ENU.exe or SQLEXPR_x86_ENU.exe. The UI thread blocks
    ''' in WaitForExit until the installer ends, while the loader dialog runs modally on its own
    ''' thread.
    ''' </summary>
    Private Sub install()
        Dim mfrmArrWait As New loader
        Dim objLoadThread As System.Threading.Thread

        objLoadThread = New System.Threading.Thread( _
             Sub()
                 mfrmArrWait.ShowDialog()
             End Sub)
        Try
            objLoadThread.Start()

            Dim psi As New ProcessStartInfo()
            If Environment.Is64BitOperatingSystem Then
                psi.FileName = txtdatapath.Text & "\SQLEXPR_x64_ENU.exe"
            Else
                psi.FileName = txtdatapath.Text & "\SQLEXPR_x86_ENU.exe"
            End If
            ' UseShellExecute must be False for CreateNoWindow to take effect. The executable is
            ' then started directly, not through the shell.
            psi.UseShellExecute = False
            psi.CreateNoWindow = True
            psi.WindowStyle = ProcessWindowStyle.Hidden

            Dim ps As New Process
            ps.StartInfo = psi
            ps.Start()
            ps.WaitForExit()
            ps.Close()
            mfrmArrWait.Finish()
            MsgBox("SQL Express Installation Complete.", MsgBoxStyle.Information)

        Catch ex As Exception

            mfrmArrWait.Finish()
            MsgBox("Err")

        End Try


    End Sub

    ''' <summary>
    ''' Installs the same 32-bit Crystal Reports runtime package whatever the OS bitness. The MSI
    ''' file is expected in the txtdatapath folder.
    ''' </summary>
    Private Sub CRinstall()
        Dim mfrmArrWait As New loader
        Dim objLoadThread As System.Threading.Thread

        objLoadThread = New System.Threading.Thread( _
             Sub()
                 mfrmArrWait.ShowDialog()
             End Sub)
        Try
            objLoadThread.Start()

            Dim psi As New ProcessStartInfo()

            psi.FileName = "msiexec.exe"
            ' The path is wrapped in quotes so folders containing spaces still parse. For a folder
            ' C:\My Setup, the arguments become /i "C:\My Setup\CRRuntime_32bit_13_0_20.msi" /qb,
            ' where /qb asks msiexec for a basic progress UI.
            psi.Arguments = "/i """ & txtdatapath.Text & "\CRRuntime_32bit_13_0_20.msi"" /qb"
            psi.UseShellExecute = False
            psi.CreateNoWindow = True
            psi.WindowStyle = ProcessWindowStyle.Hidden

            Dim ps As New Process
            ps.StartInfo = psi
            ps.Start()
            ps.WaitForExit()
            ps.Close()
            mfrmArrWait.Finish()
            MsgBox("Crystal Report Viewer Installation Complete.", MsgBoxStyle.Information)

        Catch ex As Exception

            mfrmArrWait.Finish()
            MsgBox("Err")

        End Try


    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        CRinstall()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            txtdatapath.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Downloads the SQL Express installer matching the OS bitness into a folder the user picks. It
    ''' also sets txtdatapath to that folder, so install() then finds the file there.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs)

        Dim mfrmArrWait As New loader
        Dim objLoadThread As System.Threading.Thread

        objLoadThread = New System.Threading.Thread( _
             Sub()
                 mfrmArrWait.ShowDialog()
             End Sub)
        Try
            Dim filename As String
            Dim url As String
            If Environment.Is64BitOperatingSystem Then
                url = "https://download.microsoft.com/download/0/4/B/04BE03CD-EAF3-4797-9D8D-2E08E316C998/SQLEXPR_x64_ENU.exe"
                filename = "SQLEXPR_x64_ENU.exe"
            Else
                url = "https://download.microsoft.com/download/0/4/B/04BE03CD-EAF3-4797-9D8D-2E08E316C998/SQLEXPR_x86_ENU.exe"
                filename = "SQLEXPR_x86_ENU.exe"
            End If
            With FolderBrowserDialog1
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    txtdatapath.Text = .SelectedPath
                    ' The loader thread is started only after a folder is chosen. DownloadFile
                    ' then blocks the UI thread until the whole file has arrived. With no
                    ' overwrite argument, an existing file of the same name raises an exception
                    ' and the Catch branch runs.
                    objLoadThread.Start()
                    My.Computer.Network.DownloadFile(url, Path.Combine(.SelectedPath, filename))
                End If
            End With
            mfrmArrWait.Finish()
            MsgBox("SQL Express Download Complete.", MsgBoxStyle.Information)
        Catch ex As Exception
            mfrmArrWait.Finish()
            MsgBox("Err")
        End Try
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim openFileDialog1 As OpenFileDialog = New OpenFileDialog()
        openFileDialog1.Title = "Open File Dialog"
        openFileDialog1.InitialDirectory = "C:\"
        ' FilterIndex is 1-based, so 2 selects the second entry, *.jpg*. That pattern matches any
        ' name containing ".jpg" followed by anything, such as photo.jpg.
        openFileDialog1.Filter = "All files (*.*)|*.*|All files (*.*)|*.jpg*"
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Overwrites header.jpg in place (the True argument), then reloads it, so the preview
            ' and the file on disk stay the same. The other three replace handlers follow the same
            ' copy-then-reload steps for their own image.
            My.Computer.FileSystem.CopyFile(
            openFileDialog1.FileName,
            appPath & "\img\header.jpg",
            True)

            Dim fs_header As New FileStream(appPath & "\img\header.jpg", FileMode.Open, FileAccess.Read)
            pbheader.Image = Image.FromStream(fs_header)
            fs_header.Close()

        End If

    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim openFileDialog1 As OpenFileDialog = New OpenFileDialog()
        openFileDialog1.Title = "Open File Dialog"
        openFileDialog1.InitialDirectory = "C:\"
        openFileDialog1.Filter = "All files (*.*)|*.*|All files (*.*)|*.jpg*"
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            My.Computer.FileSystem.CopyFile(
            openFileDialog1.FileName,
            appPath & "\img\footer.jpg",
            True)

            Dim fs_footer As New FileStream(appPath & "\img\footer.jpg", FileMode.Open, FileAccess.Read)
            pbfooter.Image = Image.FromStream(fs_footer)
            fs_footer.Close()
        End If
    End Sub

    Private Sub Button6_Click_1(sender As Object, e As EventArgs) Handles Button6.Click
        Dim openFileDialog1 As OpenFileDialog = New OpenFileDialog()
        openFileDialog1.Title = "Open File Dialog"
        openFileDialog1.InitialDirectory = "C:\"
        openFileDialog1.Filter = "All files (*.*)|*.*|All files (*.*)|*.jpg*"
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            My.Computer.FileSystem.CopyFile(
            openFileDialog1.FileName,
            appPath & "\img\left.jpg",
            True)
            Dim fs_left As New FileStream(appPath & "\img\left.jpg", FileMode.Open, FileAccess.Read)
            pbleft.Image = Image.FromStream(fs_left)
            fs_left.Close()

        End If
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim openFileDialog1 As OpenFileDialog = New OpenFileDialog()
        openFileDialog1.Title = "Open File Dialog"
        openFileDialog1.InitialDirectory = "C:\"
        openFileDialog1.Filter = "All files (*.*)|*.*|All files (*.*)|*.jpg*"
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            My.Computer.FileSystem.CopyFile(
            openFileDialog1.FileName,
            appPath & "\img\right.jpg",
            True)
            Dim fs_right As New FileStream(appPath & "\img\right.jpg", FileMode.Open, FileAccess.Read)
            pbright.Image = Image.FromStream(fs_right)
            fs_right.Close()

        End If
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs)
        dbrepair.Show()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Only a Yes answer continues. Removal does not delete the file; it copies blank.jpg over
        ' it, so left.jpg always exists for Form_Load.
        Dim strinput As String = MsgBox("Do You Want To Remove?", MsgBoxStyle.YesNo)
        If strinput = vbYes Then
            My.Computer.FileSystem.CopyFile(
            appPath & "\img\blank.jpg",
            appPath & "\img\left.jpg",
            True)
            Dim fs_left As New FileStream(appPath & "\img\left.jpg", FileMode.Open, FileAccess.Read)
            pbleft.Image = Image.FromStream(fs_left)
            fs_left.Close()

        End If

    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim strinput As String = MsgBox("Do You Want To Remove?", MsgBoxStyle.YesNo)
        If strinput = vbYes Then
            My.Computer.FileSystem.CopyFile(
            appPath & "\img\blank.jpg",
            appPath & "\img\right.jpg",
            True)
            Dim fs_right As New FileStream(appPath & "\img\right.jpg", FileMode.Open, FileAccess.Read)
            pbright.Image = Image.FromStream(fs_right)
            fs_right.Close()
        End If

    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Dim strinput As String = MsgBox("Do You Want To Remove?", MsgBoxStyle.YesNo)
        If strinput = vbYes Then
            ' Header and footer are blanked from blank_h.jpg, while the left and right images use
            ' blank.jpg.
            My.Computer.FileSystem.CopyFile(
            appPath & "\img\blank_h.jpg",
            appPath & "\img\header.jpg",
            True)
            Dim fs_header As New FileStream(appPath & "\img\header.jpg", FileMode.Open, FileAccess.Read)
            pbheader.Image = Image.FromStream(fs_header)

            fs_header.Close()

        End If

    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Dim strinput As String = MsgBox("Do You Want To Remove?", MsgBoxStyle.YesNo)
        If strinput = vbYes Then
            My.Computer.FileSystem.CopyFile(
           appPath & "\img\blank_h.jpg",
           appPath & "\img\footer.jpg",
           True)
            Dim fs_footer As New FileStream(appPath & "\img\footer.jpg", FileMode.Open, FileAccess.Read)
            pbfooter.Image = Image.FromStream(fs_footer)
            fs_footer.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sets the system time zone through tzutil /s. For "India Standard Time" the arguments are /s
    ''' "India Standard Time", and the quotes keep the multi-word ID as one argument.
    ''' </summary>
    Private Sub settimezone(ByVal timeZoneId As String)
        Dim mfrmArrWait As New loader
        Dim objLoadThread As System.Threading.Thread

        objLoadThread = New System.Threading.Thread( _
             Sub()
                 mfrmArrWait.ShowDialog()
             End Sub)
        Try

            objLoadThread.Start()

            Dim psi As New ProcessStartInfo()
            psi.FileName = "tzutil.exe"
            psi.Arguments = "/s """ & timeZoneId & """"
            psi.UseShellExecute = False
            psi.CreateNoWindow = True
            psi.WindowStyle = ProcessWindowStyle.Hidden

            Dim ps As New Process
            ps.StartInfo = psi
            ps.Start()
            ps.WaitForExit()
            ' tzutil reports failure only through its exit code, so a nonzero code is turned into
            ' an exception here.
            If ps.ExitCode <> 0 Then Throw New Exception("tzutil exit code " & ps.ExitCode)
            ' Drops this process's cached zone data so later TimeZoneInfo.Local and DateTime.Now
            ' calls use the new zone and not the one read at startup.
            TimeZoneInfo.ClearCachedData()
            ps.Close()
            mfrmArrWait.Finish()

        Catch ex As Exception

            mfrmArrWait.Finish()
            ' Rethrows after closing the loader, so callers decide how to report the failure.
            Throw

        End Try

    End Sub
    Private Sub StopService(ByVal servicename As String)
        ' Matches ServiceName exactly. If no service matches, the array is empty and apiservice(0)
        ' throws.
        Dim apiservice As ServiceController() = (From svc In ServiceController.GetServices() Where svc.ServiceName = servicename).ToArray

        ' Acts only on a Running service that accepts stop requests. In any other state it returns
        ' silently without a message. WaitForStatus has no timeout, so it blocks until the service
        ' reports Stopped.
        If apiservice(0).Status = ServiceProcess.ServiceControllerStatus.Running Then
            If apiservice(0).CanStop = True Then
                apiservice(0).Stop()
                apiservice(0).WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped)
                MsgBox("Done")
            End If
        End If
    End Sub

    Private Sub StartService(ByVal servicename As String)
        Dim apiservice As ServiceController() = (From svc In ServiceController.GetServices() Where svc.ServiceName = servicename).ToArray

        ' Starts only a service that is currently Stopped. Paused or pending services are left as
        ' they are with no message, and WaitForStatus blocks until the service reports Running.
        If apiservice(0).Status = ServiceProcess.ServiceControllerStatus.Stopped Then
            apiservice(0).Start()
            apiservice(0).WaitForStatus(ServiceProcess.ServiceControllerStatus.Running)
            MsgBox("Done")
        End If
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs)
        ' Resets the install source folder to the executable's directory, the same value Form_Load
        ' puts in txtdatapath.
        txtdatapath.Text = My.Application.Info.DirectoryPath
    End Sub

    Private Sub Button15_Click_1(sender As Object, e As EventArgs)
        Directory.Delete(Environment.GetFolderPath(Application.LocalUserAppDataPath), True)
    End Sub
End Class
