Imports System.IO
Imports Xunit
Imports dorlavan
Imports Program = dorlavan.My.MyProject

Public Class DorlavanStartTests

    ''' <summary>
    ''' Reads the volume serial number of drive C: through WMI; Get loads the object's properties
    ''' before they are indexed. The tests compare this value with the main window's title.
    ''' </summary>
    Private Shared Function SystemId() As String
        Dim disk As New System.Management.ManagementObject("win32_logicaldisk.deviceid=""C:""")
        disk.Get()
        Return disk("VolumeSerialNumber").ToString()
    End Function

    <Fact>
    Public Sub Start_TitlesTheMainWindowWithTheSystemIdAndShowsLogin()
        ' Lab's constructor has already rebuilt the database, reset settings and shown the main
        ' window. So these checks see the state right after start-up: Login as an MDI child with
        ' an empty password box, the menu strip hidden until a login succeeds, the shared
        ' connection open and no message box yet.
        Using lab As New Lab
            Assert.Equal(SystemId(), lab.Main.Text)
            Assert.True(Program.Forms.Login.Visible)
            Assert.Equal("", Program.Forms.Login.txtpassword.Text)
            Assert.Same(lab.Main, Program.Forms.Login.MdiParent)
            Assert.False(lab.Main.MenuStrip1.Visible)
            Assert.Equal(ConnectionState.Open, GlobalValues.con.State)
            Assert.Empty(lab.Boxes.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub Login_WithoutAKey_IsRefusedAndOpensRegistration_WhichClosesAndLoginGoesOn()
        Using lab As New Lab
            ' Clicking Login directly, without Lab.LogIn, leaves frmBG's licence fields unset, so
            ' the licence checks refuse it. The three boxes are expected in exactly this order,
            ' and the third is matched only by its prefix.
            Program.Forms.Login.btnlogin.PerformClick()
            Assert.Equal(3, lab.Boxes.Seen.Count)
            Assert.Equal("Sorry, The firm details was incorrect.", lab.Boxes.Seen(0))
            Assert.Equal("Update Available, Please contact Admin", lab.Boxes.Seen(1))
            Assert.StartsWith("(Status-Inactive)", lab.Boxes.Seen(2))
            Assert.True(Program.Forms.Registration.Visible)
            Assert.False(lab.Main.MenuStrip1.Visible)
            Assert.True(Program.Forms.Login.Visible)
            ' Closing Registration and then pumping messages for half a second lets the close
            ' finish before LogIn. LogIn sets the licence state, so this second attempt gets past
            ' the checks to frmBG.
            Program.Forms.Registration.btnclose.PerformClick()
            Lab.Pump(500)
            lab.LogIn("admin", "admin")
            Assert.True(Program.Forms.frmBG.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Login_RefusesAWrongPasswordAndShowsTheMenusOfTheUsersRights()
        Using lab As New Lab
            ' A wrong password gives a box and leaves the menus hidden. A second try with the
            ' right password on the same Login form must still succeed, so one refusal does not
            ' lock the form.
            lab.LogIn("admin", "123")
            Assert.Equal("Sorry, The Username or Password was incorrect.", lab.Boxes.Seen.Last)
            Assert.False(lab.Main.MenuStrip1.Visible)
            lab.LogIn("admin", "admin")
            ' The whole title is compared, with SystemId's value at its end, so any change to its
            ' fixed text breaks this assertion.
            Assert.Equal("LU : 250720 | Welcome : admin | System ID : " & SystemId(), lab.Main.Text)
            Assert.False(Program.Forms.Login.Visible)
            Assert.True(Program.Forms.frmBG.Visible)
            Assert.Equal("Welcome admin", Program.Forms.frmBG.Label3.Text)
            Assert.Equal("admin", lab.Main.Label3.Text)
            Dim m = lab.Main
            ' Admin is expected to see every one of these menus and have all ten frmBG buttons
            ' enabled. The WhatsApp menu stays hidden because Lab's reset leaves the whatsapp
            ' setting at its default.
            Assert.All({m.MenuStrip1, m.MasterToolStripMenuItem, m.BillingToolStripMenuItem, m.ReportsToolStripMenuItem, m.DocrefToolStripMenuItem,
                        m.ToolStripMenuItem1, m.profileToolStripMenuItem, m.ToolStripMenuItem2, m.ToolStripMenuItem3}, Sub(c) Assert.True(c.Visible))
            Assert.False(m.whatsappmenu.Visible)
            Dim bg = Program.Forms.frmBG
            Assert.All({bg.F1, bg.F2, bg.F3, bg.F4, bg.f5, bg.f6, bg.f7, bg.f8, bg.f9, bg.f10}, Sub(b) Assert.True(b.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub UserEntry_AddsAUserWhoLogsInWithTheirRights()
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            lab.Main.ToolStripMenuItem1.PerformClick()
            Dim f = Program.Forms.User_Entry
            Assert.True(f.Visible)
            f.txtuserid.Text = "clerk"
            f.txtpassword.Text = "pw 1"
            f.txtrole.Text = "user"
            ' Rights are joined by '#'. The rest of this test expects this pair to give the clerk
            ' only the Billing menu and ToolStripMenuItem3, and only F1 and f6 on frmBG.
            f.txtaccess.Text = "new-entry#backup"
            f.btnsave.PerformClick()
            Assert.Equal("Data Saved Sucessful.", lab.Boxes.Seen.Last)
            ' Saving again with the same user id but another password is refused. The count of 2,
            ' admin plus clerk, shows the duplicate was not written.
            f.txtuserid.Text = "clerk"
            f.txtpassword.Text = "other"
            f.btnsave.PerformClick()
            Assert.Equal("Sorry, Entered User ID already exists.", lab.Boxes.Seen.Last)
            Assert.Equal(2, CInt(Lab.Scalar("select count(*) from tbluser")))

            ' Start drops every form and reopens the main window on the same database. The clerk's
            ' login must therefore come from the saved row, not from anything held in the old
            ' forms.
            lab.Start()
            lab.LogIn("clerk", "pw 1")
            Dim m = lab.Main
            Assert.Equal("user", m.Label3.Text)
            Assert.True(m.BillingToolStripMenuItem.Visible)
            Assert.True(m.ToolStripMenuItem3.Visible)
            Assert.All({m.MasterToolStripMenuItem, m.ReportsToolStripMenuItem, m.DocrefToolStripMenuItem, m.ToolStripMenuItem1,
                        m.profileToolStripMenuItem, m.ToolStripMenuItem2}, Sub(c) Assert.False(c.Visible))
            Dim bg = Program.Forms.frmBG
            Assert.True(bg.F1.Enabled)
            Assert.True(bg.f6.Enabled)
            Assert.All({bg.F2, bg.F3, bg.F4, bg.f5, bg.f7, bg.f8, bg.f9, bg.f10}, Sub(b) Assert.False(b.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub DbSettings_SavesTheChosenDatabaseAndConnectsToIt()
        ' MessageBoxes answers the file dialog by typing FileName and pressing Open. So Browse is
        ' expected to fill txtserver with this copy's path.
        Dim other = Path.Combine(Lab.Folder, "other.db")
        Using lab As New Lab
            File.Copy(Lab.Db, other, True)
            lab.Boxes.FileName = other
            UtilityTests.Click(Program.Forms.Login.LinkLabel1)
            Dim f = Program.Forms.Dbsetup
            Assert.True(f.Visible)
            Assert.Equal("", f.txtserver.Text)
            f.btnbrowse.PerformClick()
            Assert.Equal(other, f.txtserver.Text)
            f.btnsave.PerformClick()
            Assert.Equal("Database Setting Saved.", lab.Boxes.Seen.Last)
            ' Reload rereads the stored settings, which shows Save wrote server to disk. The
            ' shared connection must also already point at the new file and be open.
            dorlavan.My.Settings.Reload()
            Assert.Equal(other, dorlavan.My.Settings.server)
            Assert.Contains(other, GlobalValues.con.ConnectionString)
            Assert.Equal(ConnectionState.Open, GlobalValues.con.State)
        End Using
    End Sub

    <Fact>
    Public Sub Settings_KeepTheirDefaultsWhenAJobSavesAnother()
        Using lab As New Lab
            ' The first run: no settings stored yet (Mono keeps them in the user.config of its own folder).
            Dim folder = Type.GetType("System.Configuration.CustomizableFileSettingsProvider, System").GetField("userLocalPath", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)
            ' With user.config gone, Reload brings every setting back at its default. Saving the
            ' database settings afterwards must leave agentfeature at "0" rather than blanking it.
            File.Delete(Path.Combine(folder.GetValue(Nothing), "user.config"))
            dorlavan.My.Settings.Reload()
            UtilityTests.Click(Program.Forms.Login.LinkLabel1)
            Program.Forms.Dbsetup.btnsave.PerformClick()
            dorlavan.My.Settings.Reload()
            Assert.Equal("0", dorlavan.My.Settings.agentfeature)
        End Using
    End Sub

    <Fact>
    Public Sub Registration_SavesTheFirmThenUpdatesIt()
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            lab.Main.profileToolStripMenuItem.PerformClick()
            Dim f = Program.Forms.Registration
            Assert.Equal("", f.txtid.Text)
            f.txtname.Text = "City Lab"
            f.txtadds.Text = "1 Main Road"
            f.txtno.Text = "98765"
            f.btnsave.PerformClick()
            Assert.Equal("Data Saved Sucessful.", lab.Boxes.Seen.Last)
            ' SQLite's || operator joins the three columns into one cell, so a single Scalar call
            ' checks all of them.
            Assert.Equal("City Lab|1 Main Road|98765", Lab.Scalar("select User_Name || '|' || User_Address || '|' || User_Mobile from tblfirm"))
            f.Close()

            ' Reopening the profile must load the saved row and relabel the button Update. Saving
            ' then changes that row in place, leaving tblfirm with one row.
            lab.Main.profileToolStripMenuItem.PerformClick()
            f = Program.Forms.Registration
            Assert.Equal("City Lab", f.txtname.Text)
            Assert.Equal("Update", f.btnsave.Text)
            f.txtname.Text = "Town Lab"
            f.btnsave.PerformClick()
            Assert.Equal("Data Updated Sucessfully", lab.Boxes.Seen.Last)
            Assert.Equal(1, CInt(Lab.Scalar("select count(*) from tblfirm")))
            Assert.Equal("Town Lab", Lab.Scalar("select User_Name from tblfirm"))
        End Using
    End Sub

    <Fact>
    Public Sub Backup_CopiesTheDatabaseIntoTheBackupFolder()
        ' The folder is emptied first so Single finds only the patho_*.db file this click writes.
        ' A leftover copy from an earlier run would make Single throw.
        Dim folder = Path.Combine(Lab.Folder, "backup")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            dorlavan.My.Settings.backuppath = folder
            lab.Main.ToolStripMenuItem3.PerformClick()
            Dim copy = Directory.GetFiles(folder, "patho_*.db").Single
            ' The backup must be byte-for-byte equal to the live database file.
            Assert.Equal(File.ReadAllBytes(Lab.Db), File.ReadAllBytes(copy))
        End Using
    End Sub

    ' The pdfupload programs running now (Mono runs each as "mono .../pdfupload.exe").
    Private Shared Function PdfUploads() As List(Of Process)
        Dim found As New List(Of Process)
        ' Under Mono a process's name is mono, so its command line is read from /proc to find
        ' pdfupload.exe. A process that ends mid-scan makes the read throw an IOException, and
        ' that process is skipped.
        For Each p In Process.GetProcesses()
            Try
                If File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("pdfupload.exe") Then found.Add(p)
            Catch ex As IOException
            End Try
        Next
        Return found
    End Function

    ' Login starts pdfupload when setting whatsapp is 1, and so does the WhatsApp menu it shows.
    <Fact>
    Public Sub WhatsApp_LoginAndItsMenuStartPdfuploadsThatStayUp()
        ' Ids of pdfupload processes already running are taken first, so only the ones this test
        ' starts are counted and killed.
        Dim others = PdfUploads().Select(Function(p) p.Id).ToList
        Using lab As New Lab
            dorlavan.My.Settings.whatsapp = 1
            lab.LogIn("admin", "admin")
            Assert.True(lab.Main.whatsappmenu.Visible)
            lab.Main.whatsappmenu.PerformClick()
            ' Three seconds gives both processes time to appear, one from the login and one from
            ' the menu click. They are killed before the assertion, so a wrong count still leaves
            ' none of them running.
            Threading.Thread.Sleep(3000)
            Dim started = PdfUploads().Where(Function(p) Not others.Contains(p.Id)).ToList
            started.ForEach(Sub(p) p.Kill())
            Assert.Equal(2, started.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Registration_OnlineActivation_EndsInTheCodesMessageWhenTheLicenceHostIsNotReached()
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            lab.Main.profileToolStripMenuItem.PerformClick()
            ' The licence host cannot be reached here, so the activation link must end in the
            ' connection message and leave the activation group hidden.
            UtilityTests.Click(Program.Forms.Registration.LinkLabel1)
            Assert.Equal("Connection Problem. Try Again", lab.Boxes.Seen.Last)
            Assert.False(Program.Forms.Registration.gbactivation.Visible)
        End Using
    End Sub
End Class
