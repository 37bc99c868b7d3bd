Public Class User_Entry

    Public Sub New()
        InitializeComponent()
        ' Given before its window is made: under Mono a window moved under the MDI client afterwards
        ' still gets messages once it is closed.
        Me.MdiParent = MDIParent1
    End Sub

    Private Sub User_Entry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
    End Sub

    ''One-way encoding of passwords as tbluser.pass holds them:
    ''SHA-256 of the UTF-8 text, upper-case hex
    Public Shared Function pswd_en(ByVal password As String) As String
        Using sha As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create()
            Dim hash As Byte() = sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(password))
            Return BitConverter.ToString(hash).Replace("-", "")
        End Using
    End Function

    ''Access holds the rights separated by # (master, new-entry, view_entry, user, mis_report, profile, setting, backup)
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If GF_Validate_Values(txtuserid.Text, "NB") = False Or GF_Validate_Values(txtpassword.Text, "NB") = False Then
            MsgBox("Please enter User ID and Password.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If PP_Validate_Unique("tbluser", "userid", txtuserid.Text) = False Then
            MsgBox("Sorry, Entered User ID already exists.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            Dim query As String = "insert into tbluser (userid, pass, role, access, level) values (@userid, @pass, @role, @access, @level)"
            Using cm As New System.Data.SQLite.SQLiteCommand(query, con)
                cm.Parameters.AddWithValue("@userid", txtuserid.Text)
                cm.Parameters.AddWithValue("@pass", pswd_en(txtpassword.Text))
                cm.Parameters.AddWithValue("@role", txtrole.Text)
                cm.Parameters.AddWithValue("@access", txtaccess.Text)
                cm.Parameters.AddWithValue("@level", txtlevel.Text)
                cm.ExecuteNonQuery()
            End Using
            MsgBox("Data Saved Sucessful.")
            txtuserid.Text = ""
            txtpassword.Text = ""
        Catch ex As Exception
            MsgBox("Data Not Saved.." + Err.Description, vbCritical)
        End Try
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
