Public Class Dbsetup

    Public Sub New()
        InitializeComponent()
        ' Given before its window is made: under Mono a window moved under the MDI client afterwards
        ' still gets messages once it is closed.
        Me.MdiParent = MDIParent1
    End Sub

    ''A blank setting means labdb.db in the program folder
    Private Sub Dbsetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        txtserver.Text = My.Settings.server
    End Sub

    Private Sub btnbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowse.Click
        OpenFileDialog1.Filter = "Database (*.db)|*.db|All Files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtserver.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''Saves the setting and connects to the chosen file
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        My.Settings.server = txtserver.Text
        My.Settings.Save()
        con.Close()
        GlobalValues.PP_Create_Connection()
        MsgBox("Database Setting Saved.")
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
