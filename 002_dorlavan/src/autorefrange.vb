Option Compare Text

Imports System.Data.SQLite

''' <summary>
''' Age and gender wise reference ranges of one test's parameters, kept in tblautorefrange by
''' testid and detail testcode. Billing takes the range whose gender matches the patient's and
''' whose daysfrom to daysto holds the patient's age in days.
''' </summary>
Public Class autorefrange

    Public Sub New()
        InitializeComponent()
        ' Given before its window is made: under Mono a window moved under the MDI client afterwards
        ' still gets messages once it is closed.
        Me.MdiParent = MDIParent1
    End Sub

    Private Sub autorefrange_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
    End Sub

    ''' <summary>
    ''' Loads the parameters of test id into the combo (val1 shown, testcode as value) and their
    ''' saved ranges into the grid.
    ''' </summary>
    Public Sub PP_Filldetails(ByVal id As String)
        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter

        txtid.Text = id
        da.SelectCommand = New SQLiteCommand("SELECT testcode,val1 FROM tbltestdetails where hid=@hid order by did", GlobalValues.con)
        da.SelectCommand.Parameters.AddWithValue("@hid", id)
        da.Fill(dt)
        cmbtestcode.DataSource = dt
        cmbtestcode.DisplayMember = "val1"
        cmbtestcode.ValueMember = "testcode"

        dt = New DataTable
        da.SelectCommand = New SQLiteCommand("SELECT testcode,gender,daysfrom,daysto,refrange,low,hi FROM tblautorefrange where testid=@testid order by arrid", GlobalValues.con)
        da.SelectCommand.Parameters.AddWithValue("@testid", id)
        da.Fill(dt)
        dgvrr.RowCount = 0
        For Each Row As DataRow In dt.Rows
            dgvrr.Rows.Add(Nothing, Row("testcode"), Row("gender"), Row("daysfrom"), Row("daysto"), Row("refrange"), Row("low"), Row("hi"))
        Next
        ''Resize
        GlobalValues.PP_DGVAutoResize_Global(dgvrr)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The testcode comes from the combo's value, not its displayed parameter name.
        dgvrr.Rows.Add(Nothing, Convert.ToString(cmbtestcode.SelectedValue), cmbgender.Text, txtdaysfrom.Text, txtdaysto.Text, txtrr.Text, txtlow.Text, txthi.Text)
        ''Resize
        GlobalValues.PP_DGVAutoResize_Global(dgvrr)
    End Sub

    Private Sub dgvrr_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvrr.CellClick
        If e.ColumnIndex = 0 And e.RowIndex >= 0 Then
            dgvrr.Rows.Remove(dgvrr.Rows(e.RowIndex))
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim cmd As String
        Dim tran As SQLiteTransaction = con.BeginTransaction()

        Try
            ' The ranges of this test are replaced by the grid's rows in one transaction, so rows
            ' deleted from the grid leave the table.
            cmd = "delete from tblautorefrange where testid=@testid"
            Using cmdDelete As New SQLiteCommand(cmd, con, tran)
                cmdDelete.Parameters.AddWithValue("@testid", txtid.Text)
                cmdDelete.ExecuteNonQuery()
            End Using

            For Each row As DataGridViewRow In dgvrr.Rows
                cmd = "insert into tblautorefrange (testid,testcode,gender,daysfrom,daysto,refrange,low,hi) values(@testid,@testcode,@gender,@daysfrom,@daysto,@refrange,@low,@hi)"
                Using cmdInsert As New SQLiteCommand(cmd, con, tran)
                    cmdInsert.Parameters.AddWithValue("@testid", txtid.Text)
                    cmdInsert.Parameters.AddWithValue("@testcode", Convert.ToString(row.Cells("testcode").Value))
                    cmdInsert.Parameters.AddWithValue("@gender", Convert.ToString(row.Cells("gender").Value))
                    cmdInsert.Parameters.AddWithValue("@daysfrom", Convert.ToString(row.Cells("daysfrom").Value))
                    cmdInsert.Parameters.AddWithValue("@daysto", Convert.ToString(row.Cells("daysto").Value))
                    cmdInsert.Parameters.AddWithValue("@refrange", Convert.ToString(row.Cells("refrange").Value))
                    cmdInsert.Parameters.AddWithValue("@low", Convert.ToString(row.Cells("low").Value))
                    cmdInsert.Parameters.AddWithValue("@hi", Convert.ToString(row.Cells("hi").Value))
                    cmdInsert.ExecuteNonQuery()
                End Using
            Next

            tran.Commit()
            MsgBox("Data Saved.", MsgBoxStyle.Information)
        Catch ex As Exception
            tran.Rollback()
            MsgBox("Data Not Saved. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
