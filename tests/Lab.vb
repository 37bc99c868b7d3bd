Imports System.Data.SQLite
Imports System.IO

' dorlavan for a test: a fresh labdb.db made from labdb.sql in the test output folder (the program's own
' folder here), settings at their defaults, message boxes answered, and the main window started as the
' program starts it (Login comes up). LogIn goes in behind the licence. Dispose closes the main window
' and fails the test when an exception reached the message loop (in the real program it ends it).
Public Class Lab
    Implements IDisposable

    Public Shared ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)
    Public Shared ReadOnly Db As String = Path.Combine(Folder, "labdb.db")
    Public ReadOnly Boxes As MessageBoxes
    Public Main As dorlavan.MDIParent1
    Private ReadOnly Errors As New List(Of Exception)

    Public Sub New(Optional answer As DialogResult = DialogResult.OK)
        dorlavan.GlobalValues.con.Close()
        SQLiteConnection.ClearAllPools()
        File.Delete(Db)
        Using c As New SQLiteConnection("Data Source=" & Db & ";Version=3;"), cmd As New SQLiteCommand(File.ReadAllText(Path.Combine(Folder, "labdb.sql")), c)
            c.Open()
            cmd.ExecuteNonQuery()
        End Using
        ' Mono's Reset passes over the values it has not read yet: one read reads them all.
        Dim server = dorlavan.My.Settings.server
        dorlavan.My.Settings.Reset()
        Boxes = New MessageBoxes(answer)
        AddHandler Application.ThreadException, AddressOf Caught
        Cursor.Position = New Point(Screen.PrimaryScreen.Bounds.Right - 1, Screen.PrimaryScreen.Bounds.Bottom - 1)
        Start()
    End Sub

    ' Starts the program again on the same database, as a new run of it would: new forms, a new connection.
    Public Sub Start()
        Quit()
        dorlavan.GlobalValues.con.Close()
        Main = dorlavan.My.MyProject.Forms.MDIParent1
        Main.Show()
    End Sub

    ' Hides and closes the main window and lets go of every form the program made.
    Private Sub Quit()
        If Main IsNot Nothing Then
            Main.Hide()
            Application.DoEvents()
            Main.Close()
        End If
        Dim forms = dorlavan.My.MyProject.Forms
        For Each p In forms.GetType.GetProperties()
            If GetType(Form).IsAssignableFrom(p.PropertyType) Then p.SetValue(forms, Nothing)
        Next
        Application.DoEvents()
    End Sub

    ' The state a decoded activation key leaves (active, valid and verified a month ahead, for this
    ' system id) is set on frmBG; then the user types name and password in Login and presses Login,
    ' which runs the program's licence checks and, past them, the login.
    Public Sub LogIn(user As String, password As String)
        Dim ahead = Date.Today.AddDays(30).ToString("yyyy-MM-dd")
        Dim bg = dorlavan.My.MyProject.Forms.frmBG
        bg.lblstatus.Text = "1"
        bg.lblvalidity.Text = ahead
        bg.txtlastverify.Text = ahead
        bg.lblmacid.Text = Main.Text
        bg.lblnextvmacid.Text = Main.Text
        Dim login = dorlavan.My.MyProject.Forms.Login
        login.txtuser.Text = user
        login.txtpassword.Text = password
        login.btnlogin.PerformClick()
    End Sub

    ' Lets the program handle its messages for a while, as it does between a user's clicks.
    Public Shared Sub Pump(milliseconds As Integer)
        Dim until = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ' The first cell of a query on labdb.db.
    Public Shared Function Scalar(sql As String) As Object
        Using c As New SQLiteConnection("Data Source=" & Db & ";Version=3;"), cmd As New SQLiteCommand(sql, c)
            c.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Such an exception comes back with every message that follows, so it ends the test at once.
    Private Sub Caught(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Errors.Add(e.Exception)
        Throw New InvalidOperationException("An exception reached the message loop.", e.Exception)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Quit()
        Finally
            RemoveHandler Application.ThreadException, AddressOf Caught
            Boxes.Dispose()
        End Try
        Xunit.Assert.Empty(Errors)
    End Sub
End Class
