Option Compare Text
Imports System.Data.SQLite

''' <summary>
''' Edits one row of tblclient. PP_Filldetails loads a patient by clientid into the boxes. The save
''' button inserts a new row when txtclientid is blank and otherwise updates the row with that id.
''' Either way the id is read back into txtclientid, so saving the same form again updates the row
''' instead of inserting a duplicate.
''' </summary>
Public Class PatientEntry

    Public Sub New()
        InitializeComponent()
        ' Given before its window is made: under Mono a window moved under the MDI client afterwards
        ' still gets messages once it is closed.
        Me.MdiParent = MDIParent1
    End Sub

    Private Sub PatientEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each combo needs at least one item, or setting index 0 throws.
        cmbtitle.SelectedIndex = 0
        cmbsex.SelectedIndex = 0
        cmbdmy.SelectedIndex = 0
    End Sub

    ' The patient's details as the invoice save writes them to tblclient.
    Public Sub PP_Filldetails(ByVal clientid As String)
        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter
        da.SelectCommand = New SQLiteCommand("select clientid,title,clientname,father,sex,age,dmy,mobile,adress,upid from tblclient where clientid=@clientid", con)
        da.SelectCommand.Parameters.AddWithValue("@clientid", clientid)
        da.Fill(dt)
        ' An unknown clientid changes no box, including txtclientid, so a later save acts on
        ' whatever id the box already held.
        If dt.Rows.Count <> 0 Then
            txtclientid.Text = dt.Rows(0)("clientid").ToString
            cmbtitle.Text = dt.Rows(0)("title").ToString
            txtname.Text = dt.Rows(0)("clientname").ToString
            txtfather.Text = dt.Rows(0)("father").ToString
            cmbsex.Text = dt.Rows(0)("sex").ToString
            txtage.Text = dt.Rows(0)("age").ToString
            cmbdmy.Text = dt.Rows(0)("dmy").ToString
            txtmobile.Text = dt.Rows(0)("mobile").ToString
            txtaddress.Text = dt.Rows(0)("adress").ToString
            txtupid.Text = dt.Rows(0)("upid").ToString
        End If
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If Not GF_Validate_Values(txtname.Text, "NB") Then
            MsgBox("Please enter patient name.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim sql As String
        ' A blank id inserts a row, and last_insert_rowid returns its new clientid, say 57. An id
        ' of 57 updates that row, and SELECT @clientid echoes 57 back.
        If txtclientid.Text = "" Then
            sql = "INSERT INTO tblclient (clientname, adress, mobile, sex, age, dmy, title, father, upid, f1, f2, f3) VALUES (@name, @address, @mobile, @sex, @age, @dmy, @title, @father, @upid, '', '', ''); SELECT last_insert_rowid();"
        Else
            sql = "UPDATE tblclient SET clientname=@name, adress=@address, mobile=@mobile, sex=@sex, age=@age, dmy=@dmy, title=@title, father=@father, upid=@upid WHERE clientid=@clientid; SELECT @clientid;"
        End If
        Try
            Using cmd As New SQLiteCommand(sql, con)
                cmd.Parameters.AddWithValue("@name", txtname.Text)
                cmd.Parameters.AddWithValue("@address", txtaddress.Text)
                cmd.Parameters.AddWithValue("@mobile", txtmobile.Text)
                cmd.Parameters.AddWithValue("@sex", cmbsex.Text)
                cmd.Parameters.AddWithValue("@age", txtage.Text)
                cmd.Parameters.AddWithValue("@dmy", cmbdmy.Text)
                cmd.Parameters.AddWithValue("@title", cmbtitle.Text)
                cmd.Parameters.AddWithValue("@father", txtfather.Text)
                cmd.Parameters.AddWithValue("@upid", txtupid.Text)
                ' @clientid is bound on both paths, but only the update statement uses it.
                cmd.Parameters.AddWithValue("@clientid", txtclientid.Text)
                ' The value returned is the id from the trailing SELECT. If no row has the given
                ' id, the update changes nothing, yet that id still comes back.
                txtclientid.Text = cmd.ExecuteScalar().ToString()
            End Using
            MsgBox("Data Saved Successfully")
        Catch ex As Exception
            ' On failure txtclientid keeps its earlier value, because the assignment above never
            ' ran.
            MsgBox("Data Not Saved..," & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
