' Handles sign-in for the MDI application and decides from licence data whether sign-in may go
' ahead. On a button click or Enter, it copies firm details and the decrypted licence and
' verification settings into labels on frmBG. It then checks, in order, status, expiry, last
' verification date and two machine ids, and opens Registration or verification when a check
' fails. Only when every check passes does it query tbluser. It then shows menus on MDIParent1 and
' enables buttons on frmBG from the user's access list, and swaps this form for frmBG. Option
' Compare Text makes every = and <> string comparison below case-insensitive.
Option Compare Text

Imports System.Security.Cryptography
Imports System.Management
Imports System.Data.SQLite

Imports System.Net.Mail

Public Class Login

    Dim macid As String
    ''' <summary>
    ''' Folder of the running application, used to find pdfupload.exe after sign-in.
    ''' </summary>
    Dim appPath As String = My.Application.Info.DirectoryPath

    Public Sub New()
        InitializeComponent()
        ' Given before its window is made: under Mono a window moved under the MDI client afterwards
        ' still gets messages once it is closed.
        Me.MdiParent = MDIParent1
    End Sub

    ''' <summary>
    ''' Sets the MDI parent again in case the default instance was recreated after being closed.
    ''' </summary>
    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = MDIParent1
        ' Opens the database connection before either query in this form can run; no query runs
        ' until the user tries to sign in.
        GlobalValues.PP_Create_Connection()
        txtuser.Focus()
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub btnlogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlogin.Click
        PP_chkvalidate()
    End Sub

    ''' <summary>
    ''' The frmBG labels are the only link between get_firm and these checks. If get_firm fails
    ''' silently, the checks read whatever those labels already held.
    ''' </summary>
    Private Sub PP_chkvalidate()
        get_firm()
        ' Called after get_firm has filled the labels and before they are read back below.
        GlobalValues.check_validity(Date.Now)
        ' Formatting and converting back drops the time of day, so every date comparison below
        ' works in whole days. Label text that can't be converted to a Date throws here.
        Dim currentdate As Date = Date.Now.ToString("yyyy-MM-dd")
        Dim validitydate As Date = frmBG.lblvalidity.Text
        Dim lastverifydate As Date = frmBG.txtlastverify.Text

        Dim minutes As Integer
        Dim minutes2 As Integer

        ' Checks are tried in a fixed order and only the first failing one acts. The status must
        ' equal "1", and expiry is tested before the verification date.
        If frmBG.lblstatus.Text <> "1" Then
            MsgBox("(Status-Inactive) Important updates are pending in software. Please contact admin and update immediately." & Environment.NewLine & "(सॉफ्टवेयर में महत्वपूर्ण अपडेट लंबित हैं। कृपया व्यवस्थापक से संपर्क करें और तुरंत अपडेट करें।)", MsgBoxStyle.OkOnly, "Update")
            Registration.Show()

        Else


            If currentdate > validitydate Then
                MsgBox("Important updates are pending in software. Please contact admin and update immediately." & Environment.NewLine & "(सॉफ्टवेयर में महत्वपूर्ण अपडेट लंबित हैं। कृपया व्यवस्थापक से संपर्क करें और तुरंत अपडेट करें।)", MsgBoxStyle.OkOnly, "Update")
                Registration.Show()

            ElseIf currentdate > lastverifydate Then
                MsgBox("Checking For Updates, Please Connect Internet to Continue." & Environment.NewLine & "(अपडेट की जांच की जा रही है, जारी रखने के लिए कृपया इंटरनेट कनेक्ट करें।)", MsgBoxStyle.OkOnly, "Update")
                verification.Show()

            ElseIf frmBG.lblmacid.Text <> MDIParent1.Text Then
                MsgBox("Invalid Activation Code, Please Contact Admin.")
                Registration.Show()

            ElseIf frmBG.lblmacid.Text <> frmBG.lblnextvmacid.Text Then
                MsgBox("Invalid Verification Code, Please Contact Admin.")
                Registration.Show()

            Else
                ' Expiry has already been ruled out, so this is at least 1. Example: today the
                ' 10th and validity the 11th gives DateDiff 1, plus 1, so 2 days and the warning
                ' shows. On the expiry day itself it gives 1.
                minutes = DateDiff(DateInterval.Day, currentdate, validitydate) + 1
                ' When the expiry warning shows, the verification reminder below is skipped, and
                ' sign-in still goes ahead.
                If minutes < 3 Then
                    MsgBox("Important updates are available in software. Please contact admin and update your software within " & minutes & " days. " & Environment.NewLine & "(सॉफ्टवेयर में महत्वपूर्ण अपडेट उपलब्ध हैं। कृपया व्यवस्थापक से संपर्क करें और " & minutes & " दिनों के भीतर अपने सॉफ़्टवेयर को अपडेट करें।)", MsgBoxStyle.OkOnly, "Update")
                    frmBG.Panel1.Visible = False
                Else
                    ' Same day count against the last verification date. This can't be negative,
                    ' because a date already past was sent to verification above.
                    minutes2 = DateDiff(DateInterval.Day, currentdate, lastverifydate) + 1
                    If minutes2 < 3 Then
                        Dim iResult As System.Windows.Forms.DialogResult
                        iResult = System.Windows.Forms.MessageBox.Show("Checking For Updates, Please Connect Internet to Continue. Update your software within " & minutes2 & " days. Do you want to update now?" & Environment.NewLine & "(अपडेट की जांच की जा रही है, कृपया जारी रखने के लिए इंटरनेट से कनेक्ट करें। " & minutes2 & " दिनों के भीतर अपना सॉफ़्टवेयर अपडेट करें। क्या आप अभी अपडेट करना चाहते हैं?)", "Update", System.Windows.Forms.MessageBoxButtons.YesNo)
                        ' No falls through to sign-in. Yes opens verification and leaves without
                        ' signing in.
                        If iResult = System.Windows.Forms.DialogResult.No Then
                        ElseIf iResult = System.Windows.Forms.DialogResult.Yes Then
                            verification.Show()
                            Exit Sub
                        End If
                    End If
                End If

                pp_login()
            End If

        End If
        
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        End
    End Sub
    ''' <summary>
    ''' Reads only the first row of tblfirm. Any failure inside the outer Try is swallowed, which
    ''' leaves the frmBG labels as they were.
    ''' </summary>
    Private Sub get_firm()
        Dim dtstock As New DataTable
        Dim str As String = "select User_Name,User_Address,User_Mobile,User_GSTIN,user_email,user_emailpswd,User_User,User_Pass,User_Scheme from tblfirm"
        dtstock = GlobalValues.GetDataTable(str, dtstock)
        Dim ackey As String
        Dim verifydate As String

        If dtstock.Rows.Count <> 0 Then

            Try
                ' The decrypted licence key is split on "/": field 0 is the status, 1 the validity
                ' date, 2 the machine id, and 7 the WhatsApp limit.
                Dim encrypt_ackey As String = RijndaelSimple.Decrypt(My.Settings.ackey)
                ackey = encrypt_ackey
                Dim values As String() = ackey.Split(New String(0) {"/"}, StringSplitOptions.None)
                frmBG.lblstatus.Text = values(0)
                frmBG.lblvalidity.Text = values(1)
                frmBG.lblmacid.Text = values(2)
                ' Keys with fewer than eight fields throw on index 7; that is caught here and the
                ' limit becomes 0.
                Try
                    frmBG.lblwalimit.Text = values(7)
                Catch ex As Exception
                    frmBG.lblwalimit.Text = 0
                End Try

                ' Keeps the still-encrypted key, not the decrypted text.
                frmBG.Label6.Text = My.Settings.ackey


                ' The verification setting holds the id first and the last verification date
                ' second, the reverse of the licence key's order.
                Dim encrypt_verifydate As String = RijndaelSimple.Decrypt(My.Settings.verifydate)
                verifydate = encrypt_verifydate
                Dim values2 As String() = verifydate.Split(New String(0) {"/"}, StringSplitOptions.None)
                frmBG.txtlastverify.Text = values2(1)
                frmBG.lblnextvmacid.Text = values2(0)

                frmBG.lbllabname.Text = dtstock.Rows(0)("User_Name").ToString()
                frmBG.lbladdress.Text = dtstock.Rows(0)("User_Address").ToString()
                frmBG.lblregno.Text = dtstock.Rows(0)("User_GSTIN").ToString()
                frmBG.lblwamobileno.Text = dtstock.Rows(0)("User_Mobile").ToString()
                frmBG.lblemail.Text = dtstock.Rows(0)("user_email").ToString()
                frmBG.lblemailpswd.Text = dtstock.Rows(0)("user_emailpswd").ToString()
                
                frmBG.lblleft.Text = dtstock.Rows(0)("User_User").ToString()
                frmBG.lblright.Text = dtstock.Rows(0)("User_Pass").ToString()
                frmBG.lblfooter.Text = dtstock.Rows(0)("User_Scheme").ToString()
            Catch ex As Exception
            End Try
        Else
            ' With no firm row, the labels are not touched, and PP_chkvalidate still runs its
            ' checks afterwards.
            MsgBox("Sorry, The firm details was incorrect.", MsgBoxStyle.Critical, "Information")
        End If
    End Sub
    Private Sub pp_login()
        Dim dt As New DataTable
        Dim ch As String() = {}
        Dim chk As String
        ' User id and encoded password are placed in SQL literals with each single quote doubled.
        ' The stored pass column is compared with the output of User_Entry.pswd_en, not with the
        ' typed text.
        Dim str As String = "select id,userid,role,access,level from tbluser where userid='" & txtuser.Text.Replace("'", "''") & "' and pass='" & User_Entry.pswd_en(txtpassword.Text).Replace("'", "''") & "'"
        dt = GlobalValues.GetDataTable(str, dt)
        If dt.Rows.Count <> 0 Then


            ' From here the caption no longer holds what the machine-id check in PP_chkvalidate
            ' compares against.
            MDIParent1.Text = "LU : 250720 | Welcome : " & dt.Rows(0)("userid").ToString() & " | System ID : " & frmBG.lblmacid.Text

            frmBG.Label3.Text = "Welcome " & dt.Rows(0)("userid").ToString()
            ' These MDIParent1 labels hold the signed-in user's id, role, access list and level
            ' for use elsewhere.
            MDIParent1.Label2.Text = dt.Rows(0)("id").ToString()
            MDIParent1.Label3.Text = dt.Rows(0)("role").ToString()
            MDIParent1.Label1.Text = dt.Rows(0)("access").ToString()
            MDIParent1.Label4.Text = dt.Rows(0)("level").ToString()

            

            ' Every menu is hidden first, so the loop below only has to turn on what the access
            ' list grants. Menus left over from an earlier user cannot stay visible.
            MDIParent1.MasterToolStripMenuItem.Visible = False
            MDIParent1.BillingToolStripMenuItem.Visible = False
            MDIParent1.ReportsToolStripMenuItem.Visible = False
            MDIParent1.ToolStripMenuItem1.Visible = False
            MDIParent1.profileToolStripMenuItem.Visible = False
            MDIParent1.ToolStripMenuItem2.Visible = False
            MDIParent1.DocrefToolStripMenuItem.Visible = False
            MDIParent1.ToolStripMenuItem3.Visible = False
            MDIParent1.MenuStrip1.Visible = True

            ' The access column is a comma-separated list; commas become "#" before splitting.
            ' Tokens are matched as split, with no trimming. Example: "master,backup" shows the
            ' master and backup menus.
            chk = MDIParent1.Label1.Text.Replace(",", "#")
            ch = chk.Split(New [Char]() {"#"c})

            For Each v As String In ch
                If v = "master" Then
                    MDIParent1.MasterToolStripMenuItem.Visible = True
                End If

                If v = "new-entry" Then
                    MDIParent1.BillingToolStripMenuItem.Visible = True
                End If

                If v = "view_entry" Then
                    MDIParent1.ReportsToolStripMenuItem.Visible = True
                End If

                ' "cashbook" is accepted but changes no menu.
                If v = "cashbook" Then
                End If

                If v = "user" Then
                    MDIParent1.ToolStripMenuItem1.Visible = True
                End If

                If v = "mis_report" Then
                    MDIParent1.DocrefToolStripMenuItem.Visible = True
                End If

                If v = "profile" Then
                    MDIParent1.profileToolStripMenuItem.Visible = True
                End If

                If v = "setting" Then
                    MDIParent1.ToolStripMenuItem2.Visible = True
                End If

                If v = "backup" Then
                    MDIParent1.ToolStripMenuItem3.Visible = True
                End If
              
            Next

            ' Rebuilds the same token list for the frmBG buttons.
            chk = MDIParent1.Label1.Text.Replace(",", "#")
            ch = chk.Split(New [Char]() {"#"c})

            ' All ten buttons start disabled, for the same reason the menus start hidden.
            frmBG.f7.Enabled = False
            frmBG.f8.Enabled = False
            frmBG.f10.Enabled = False
            frmBG.f9.Enabled = False
            frmBG.F1.Enabled = False
            frmBG.F2.Enabled = False
            frmBG.F3.Enabled = False
            frmBG.F4.Enabled = False
            frmBG.f5.Enabled = False
            frmBG.f6.Enabled = False

            For Each chr As String In ch
                    ' "master" alone enables four buttons, f7 to f10. Each other token enables one
                    ' or two.
                    If chr = "master" Then

                        frmBG.f7.Enabled = True
                        frmBG.f8.Enabled = True
                        frmBG.f10.Enabled = True
                        frmBG.f9.Enabled = True

                    End If

                    If chr = "new-entry" Then
                        frmBG.F1.Enabled = True
                    End If

                    If chr = "view_entry" Then
                        frmBG.F2.Enabled = True
                        frmBG.F3.Enabled = True
                    End If


                    
                    If chr = "setting" Then
                        frmBG.f5.Enabled = True
                    End If

                    If chr = "mis_report" Then
                        frmBG.F4.Enabled = True
                    End If

                    If chr = "backup" Then
                        frmBG.f6.Enabled = True
                    End If

                Next

                ' frmBG is shown before this form hides, so one window stays visible throughout.
                frmBG.Show()
                Me.Hide()
                MDIParent1.Refresh()
            ' With the setting at 1, the WhatsApp menu appears, and pdfupload.exe is started from
            ' the application folder. It is started only when no process named pdfupload is
            ' running, so a second copy is never launched from here.
            If My.Settings.whatsapp = 1 Then
                MDIParent1.whatsappmenu.Visible = True
                Dim es() As Process = Process.GetProcessesByName("pdfupload")
                If es.Count > 0 Then
                Else
                    Process.Start(IO.Path.Combine(appPath, "pdfupload.exe"))
                End If
            Else

            End If
        Else
            ' One message covers both a wrong user id and a wrong password.
            MsgBox("Sorry, The Username or Password was incorrect.", MsgBoxStyle.Critical, "Information")
        End If
    End Sub
    ''' <summary>
    ''' Enter in either text box runs the same checks as the login button.
    ''' </summary>
    Private Sub txtuser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtuser.KeyDown
        If e.KeyCode = Keys.Enter Then
            PP_chkvalidate()
        End If
    End Sub

    Private Sub txtpassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtpassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            PP_chkvalidate()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dbsetup.Show()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Closing the default instance first makes Show open a fresh form rather than bring back
        ' an existing one.
        frmHelpContact.Close()
        frmHelpContact.Show()
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Looks for a process named utility_installer, not utility, before launching.
        Dim processes() As Process = Process.GetProcessesByName("utility_installer")
        If processes.Count > 0 Then
            MsgBox("Already Running")
        Else
            Dim startInfo As New ProcessStartInfo
            With startInfo
                .UseShellExecute = True
                .FileName = "utility.exe"
                .WindowStyle = ProcessWindowStyle.Normal
                ' With UseShellExecute set, "runas" requests elevation. If the user declines the
                ' prompt, Process.Start throws, and the reason is shown.
                .Verb = "runas"
            End With
            Try
                Process.Start(startInfo)
            Catch ex As System.ComponentModel.Win32Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
