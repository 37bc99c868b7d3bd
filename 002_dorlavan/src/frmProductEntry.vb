' Lets the user enter and edit a test product: a set of header fields plus a grid (dgv) of detail
' rows, stored in tbltestheader and tbltestdetails. PP_Filldetails loads an existing record into
' the form, btnsave checks the grid, and PP_SaveHeader_And_Details writes everything in one
' transaction. txtid holds the header id and is the shared state that drives the flow: empty means
' the next save inserts a new header, otherwise it updates and replaces the details. Two side
' panels edit, per test code, suggestions (dgv1, tblsuggestions) and reference ranges (dgvrr,
' tblrefrange), each saved on its own by deleting and reinserting. Option Compare Text makes
' string comparisons with = ignore case.
Option Compare Text

Imports System.Data.SQLite

Public Class frmProductEntry

    ''' <summary>
    ''' Holds the delete command that PP_delete_details builds afresh on each call, so nothing
    ''' carries over between saves.
    ''' </summary>
    Private daH As New SQLiteDataAdapter()
    Private da As New SQLiteDataAdapter()

    Public Sub New()
        InitializeComponent()
        ' Given before its window is made: under Mono a window moved under the MDI client afterwards
        ' still gets messages once it is closed.
        Me.MdiParent = MDIParent1
    End Sub

    Private Sub frmProductEntry_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.MdiParent = MDIParent1
        ' FixedSingle keeps the user from resizing the window by dragging its border.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ' Unseeded, Rnd repeats its sequence in every run, and the random testcodes of btnsave with it.
        Randomize()

        ' The combo shows category names and carries catid as its value; the save stores
        ' cmbtype.SelectedValue, the catid, as the header's type.
        GlobalValues.PP_FillCombo(cmbtype, "SELECT catname,catid FROM tblcategory", "catname", "catid")

        ''add blank row (one value a column: Mono refuses more values than the grid has cells)

        dgv.Rows.Add("", "", "", "", "", "", "", "", "", "", "", "", "")

    End Sub

    ''' <summary>
    ''' Normalises every grid row before saving: an empty max becomes 0, an empty testcode gets a
    ''' random six-digit code, and column 9 loses its commas and spaces and must then be numeric.
    ''' The first non-numeric row stops the whole save, but the rows before it keep the changes
    ''' already made to them.
    ''' </summary>
    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        ''Zero Rows are not allowed to add even with default value 
        For Each row As DataGridViewRow In dgv.Rows
            Try
                ' On an Object, = Nothing is also true for an empty string, so blank cells (such
                ' as those in the row added at load) count as empty here.
                If row.Cells("max").Value = Nothing Then
                    row.Cells("max").Value = 0
                End If
                If row.Cells("testcode").Value = Nothing Then
                    ' Rnd returns a value from 0 up to but not including 1, so the value ranges
                    ' from 100000 up to but not including 1000000, and Int drops the fraction: Rnd
                    ' = 0.5 gives 550000.
                    row.Cells("testcode").Value = Int((900000 * Rnd()) + 100000)
                End If
                ' Trimming and removing commas turns " 1,200 " into "1200"; the next line does the
                ' same for inner spaces, so "1 200" also becomes "1200".
                row.Cells(9).Value = row.Cells(9).Value.ToString().Trim().Replace(",", "")  'Restrict User to Enter Comma ","
                row.Cells(9).Value = row.Cells(9).Value.ToString().Trim().Replace(" ", "")  'Restrict User to Enter space " "
                ' Exit Try leaves the block for this row and the loop goes on to the next row;
                ' only a non-numeric value reaches the message.
                If IsNumeric(row.Cells(9).Value) Then
                    Exit Try
                Else
                    ' Cell 3 names the offending row in both the English and the Hindi text; Exit
                    ' Sub means nothing is written to the database.
                    MsgBox("Invalid value entered in " & row.Cells(3).Value & " field. enter numeric value or enter 0 in min and max colunm." & Environment.NewLine & "(" & row.Cells(3).Value & " फ़ील्ड में अमान्य मान दर्ज किया गया। संख्यात्मक मान दर्ज करें या न्यूनतम और अधिकतम कॉलम में 0 दर्ज करें।)", , "Update")
                    Exit Sub
                End If
            Catch ex As DivideByZeroException
            End Try
        Next
        PP_SaveHeader_And_Details()

    End Sub

    ''' <summary>
    ''' Checks name, price and unit in that order and stops at the first failure, so only that
    ''' control is coloured and focused; on failure the function returns bln, which is still False.
    ''' </summary>
    Private Function PP_Validation() As Boolean
        Dim bln As Boolean

        bln = PP_ctrlvalid(txtname, "NB")
        If bln = False Then
            MsgBox("Chould Not Save ,Pls Check The Colored Values", MsgBoxStyle.Critical)
            Exit Function
        End If
        bln = PP_ctrlvalid(txtprice, "NB")
        If bln = False Then
            MsgBox("Chould Not Save ,Pls Check The Colored Values", MsgBoxStyle.Critical)
            Exit Function
        End If
        bln = PP_ctrlvalid(cmbunit, "NB")
        If bln = False Then
            MsgBox("Chould Not Save ,Pls Check The Colored Values", MsgBoxStyle.Critical)
            Exit Function
        End If


        ' This is reached only when all three checks pass.
        bln = True

        Return bln
    End Function

    ''' <summary>
    ''' Returns what GF_Validate_Values returns for the control's text. A failing control turns pink
    ''' and gets the focus, and a passing one is reset to white, so a control fixed since the last
    ''' check loses its mark.
    ''' </summary>
    Private Function PP_ctrlvalid(ByVal ctrl As Control, ByVal valtype As String) As Boolean
        Dim bln As Boolean

        bln = GF_Validate_Values(ctrl.Text, valtype)
        If bln = False Then
            ctrl.BackColor = Color.LightPink
            ctrl.Focus()
        Else
            ctrl.BackColor = Color.White
        End If
        Return bln
    End Function

    ''' <summary>
    ''' Returns the form to a new-entry state. Clearing txtid is what makes the next save insert a
    ''' new header instead of updating the one last loaded, and hiding both side panels stops them
    ''' from acting on the old test codes.
    ''' </summary>
    Private Sub PP_ClearAll()


        txtid.Clear()
        txtchk.Clear()


        cmbunit.ResetText()

        txtname.Clear()

        txthsn.Clear()
        txtprice.Clear()
        cmbgst.Text = ""
        txtname.Clear()
        cmbtype.ResetText()
        cmbunit.ResetText()

        txthsn.Clear()

        txtdesc.Clear()


        txtprice.Clear()
        cmbgst.ResetText()

        txtopbal.Clear()
        txtheading.Clear()
        txtmethod.Clear()
        txtproid.Clear()
        txtcomment.Clear()

        txtval1.Clear()
        txtval2.Clear()
        txtval3.Clear()
        txtval4.Clear()
        txtval5.Clear()
        txtval6.Clear()
        txtval7.Clear()

        cbnewpage.CheckState = CheckState.Unchecked


        ' The DataSource is cleared first because a DataGridView does not allow RowCount to be set
        ' while it is bound; an unbound grid with RowCount 0 has no rows.
        dgv.DataSource = Nothing
        dgv.RowCount = 0

        dgv1.DataSource = Nothing
        dgv1.RowCount = 0
        dgvrr.DataSource = Nothing
        dgvrr.RowCount = 0

        GroupBox4.Visible = False
        GroupBox3.Visible = False

        txthsn.Clear()
        txtsuggestion.Clear()

    End Sub


    ''' <summary>
    ''' Looks up tblproduct by productid, then passes the same id to PP_Filldetails_TEST, where it
    ''' is matched against the header's testid. The test lookup runs only if a product row exists.
    ''' The button reads "Update" even when nothing is found, but whether the save inserts or
    ''' updates depends only on txtid.
    ''' </summary>
    Public Sub PP_Filldetails(ByVal id As String)

        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter

        da.SelectCommand = New SQLiteCommand("select * from tblproduct where productid=@id", GlobalValues.con)
        da.SelectCommand.Parameters.AddWithValue("@id", id)
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then

            txtproid.Text = dt.Rows(0)("productid").ToString()
            txtname.Text = dt.Rows(0)("productname").ToString()
            txtchk.Text = dt.Rows(0)("productname").ToString()
            txtdesc.Text = dt.Rows(0)("description").ToString()
            cmbunit.Text = dt.Rows(0)("unit").ToString()

            txtprice.Text = dt.Rows(0)("price").ToString()

            PP_Filldetails_TEST(id)
        End If

        btnsave.Text = "Update"
    End Sub

    ''' <summary>
    ''' Joins header, details and category, so a header with no detail rows, or with a type missing
    ''' from tblcategory, returns nothing and leaves the form unchanged. The query returns one row
    ''' per detail, ordered by did, and the header fields come from the first row.
    ''' </summary>
    Public Sub PP_Filldetails_TEST(ByVal id As String)
        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter
        da.SelectCommand = New SQLiteCommand("select d.*,f.*,catname from  tbltestheader d , tbltestdetails f, tblcategory g where d.testid=f.hid and d.type=g.catid and d.testid=@id order by f.did asc", GlobalValues.con)
        da.SelectCommand.Parameters.AddWithValue("@id", id)
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then

            txtproid.Text = dt.Rows(0)("productid").ToString()
            txtname.Text = dt.Rows(0)("productname").ToString()
            txtchk.Text = dt.Rows(0)("productname").ToString()
            ' This puts the header's type column into txtdesc, replacing the product description
            ' that PP_Filldetails set.
            txtdesc.Text = dt.Rows(0)("type").ToString()

            txtprice.Text = dt.Rows(0)("price").ToString()
            txthsn.Text = dt.Rows(0)("hsn").ToString()
            cmbtype.Text = dt.Rows(0)("catname").ToString()
            txtid.Text = dt.Rows(0)("testid").ToString()
            txtheading.Text = dt.Rows(0)("heading").ToString()
            txtmethod.Text = dt.Rows(0)("method").ToString()

            ' The save writes txtcomment.Rtf, so the value is normally RTF; text that is not valid
            ' RTF makes the Rtf setter throw, and the value is then shown as plain text.
            Try
                txtcomment.Rtf = dt.Rows(0)("comment").ToString

            Catch ex As Exception
                txtcomment.Text = dt.Rows(0)("comment").ToString
            End Try


            ' newpage holds the saved CheckState as a number, so it maps straight back onto the
            ' checkbox; a non-numeric value makes CInt throw.
            cbnewpage.CheckState = CInt(dt.Rows(0)("newpage").ToString())

            ' The grid is emptied before refilling so that rows from a previous load or entry are
            ' not kept.
            dgv.RowCount = 0
            ' Set before the rows are added: under Mono, set after them, it leaves the rows too low for their text.
            dgv.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders


            For Each Row As DataRow In dt.Rows
                With dgv
                    .Rows.Add()

                    .Rows(.Rows.Count - 1).Cells("val1").Value = (Row("val1"))
                    .Rows(.Rows.Count - 1).Cells("val2").Value = (Row("val2"))
                    .Rows(.Rows.Count - 1).Cells("val3").Value = (Row("val3"))
                    .Rows(.Rows.Count - 1).Cells("val4").Value = (Row("val4"))
                    .Rows(.Rows.Count - 1).Cells("val5").Value = (Row("val5"))
                    .Rows(.Rows.Count - 1).Cells("min").Value = (Row("min"))
                    .Rows(.Rows.Count - 1).Cells("max").Value = (Row("max"))
                    .Rows(.Rows.Count - 1).Cells("mf").Value = (Row("mf"))
                    .Rows(.Rows.Count - 1).Cells("testcode").Value = (Row("testcode"))
                    ' The detail column indv_method feeds the grid column "method"; the header's
                    ' own method goes to txtmethod instead.
                    .Rows(.Rows.Count - 1).Cells("method").Value = (Row("indv_method"))
                End With

            Next
            dt.Clear()
            ''Resize
            GlobalValues.PP_DGVAutoResize_Global(dgv)
        End If
    End Sub


    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Appends one detail row from the entry boxes, with txtval6 and txtval7 going to min and max.
    ''' No check happens here; btnsave does it when saving.
    ''' </summary>
    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnadd.Click
        With dgv
            .Rows.Add()
            .Rows(.Rows.Count - 1).Cells("val1").Value = txtval1.Text
            .Rows(.Rows.Count - 1).Cells("val2").Value = txtval2.Text
            .Rows(.Rows.Count - 1).Cells("val3").Value = txtval3.Text
            .Rows(.Rows.Count - 1).Cells("val4").Value = txtval4.Text
            .Rows(.Rows.Count - 1).Cells("val5").Value = txtval5.Text

            .Rows(.Rows.Count - 1).Cells("min").Value = txtval6.Text
            .Rows(.Rows.Count - 1).Cells("max").Value = txtval7.Text
            .Rows(.Rows.Count - 1).Cells("mf").Value = cmbmf.Text
            .Rows(.Rows.Count - 1).Cells("testcode").Value = txttestcode.Text
            .Rows(.Rows.Count - 1).Cells("method").Value = txtindv_method.Text
        End With
        ''Resize
        GlobalValues.PP_DGVAutoResize_Global(dgv)
    End Sub

    ''' <summary>
    ''' Turns Nothing and DBNull into "" and anything else into its ToString text (0 becomes "0"),
    ''' so empty cells are stored as empty strings and never as NULL.
    ''' </summary>
    Private Function SafeString(ByVal val As Object) As String
        If val Is Nothing OrElse IsDBNull(val) Then
            Return ""
        Else
            Return val.ToString()
        End If
    End Function

    ''' <summary>
    ''' Writes the header and all detail rows in a single transaction, so a failure in any statement
    ''' rolls back everything, including the deletion of the old details. When the header already
    ''' exists, its details are deleted and rewritten from the grid, so rows removed from the grid
    ''' also disappear from the table.
    ''' </summary>
    Private Sub PP_SaveHeader_And_Details()
        Dim daG As New SQLiteDataAdapter
        Dim cmd As String
        Dim str As String
        Dim tran As SQLiteTransaction = con.BeginTransaction()

        Try
            ''Header Update

            If txtid.Text = "" Then
                ' The INSERT and the SELECT run as one batch; ExecuteScalar returns the rowid of
                ' the header just inserted, which becomes the hid of the detail rows.
                cmd = "INSERT INTO tbltestheader (heading, method, productid, comment, productname, type, hsn, price, newpage) VALUES (@heading, @method, @proid, @comment, @name, @type, @hsn, @price, @newpage); SELECT last_insert_rowid();"

                Using cmdInsert As New SQLiteCommand(cmd, con, tran)
                    cmdInsert.Parameters.AddWithValue("@heading", SafeString(txtheading.Text))
                    cmdInsert.Parameters.AddWithValue("@method", SafeString(txtmethod.Text))
                    ' productid is written only on insert; the UPDATE branch leaves it unchanged.
                    cmdInsert.Parameters.AddWithValue("@proid", SafeString(txtproid.Text))
                    cmdInsert.Parameters.AddWithValue("@comment", SafeString(txtcomment.Rtf))
                    cmdInsert.Parameters.AddWithValue("@name", SafeString(txtname.Text))
                    ' With no category selected, SelectedValue is Nothing and the type is stored
                    ' as "".
                    cmdInsert.Parameters.AddWithValue("@type", SafeString(cmbtype.SelectedValue))
                    cmdInsert.Parameters.AddWithValue("@hsn", SafeString(txthsn.Text))
                    cmdInsert.Parameters.AddWithValue("@price", SafeString(txtprice.Text))
                    ' The CheckState is stored as its number, which is what PP_Filldetails_TEST
                    ' reads back with CInt.
                    cmdInsert.Parameters.AddWithValue("@newpage", cbnewpage.CheckState)
                    str = SafeString(cmdInsert.ExecuteScalar())
                End Using
            Else

                cmd = "UPDATE tbltestheader SET heading = @heading, method = @method, comment = @comment, productname = @productname, type = @type, price = @price, hsn = @hsn, newpage = @newpage WHERE testid = @testid"

                Using cmdUpdate As New SQLiteCommand(cmd, con, tran)
                    cmdUpdate.Parameters.AddWithValue("@heading", SafeString(txtheading.Text))
                    cmdUpdate.Parameters.AddWithValue("@method", SafeString(txtmethod.Text))
                    cmdUpdate.Parameters.AddWithValue("@comment", SafeString(txtcomment.Rtf))
                    cmdUpdate.Parameters.AddWithValue("@productname", SafeString(txtname.Text))
                    cmdUpdate.Parameters.AddWithValue("@type", SafeString(cmbtype.SelectedValue))
                    cmdUpdate.Parameters.AddWithValue("@price", SafeString(txtprice.Text))
                    cmdUpdate.Parameters.AddWithValue("@hsn", SafeString(txthsn.Text))
                    cmdUpdate.Parameters.AddWithValue("@newpage", cbnewpage.CheckState)
                    cmdUpdate.Parameters.AddWithValue("@testid", SafeString(txtid.Text))
                    ' The adapter only holds the command here; it is executed directly, not
                    ' through an adapter Update.
                    daG.UpdateCommand = cmdUpdate
                    daG.UpdateCommand.ExecuteNonQuery()
                End Using
                str = SafeString(txtid.Text)
                ' Runs after the header update and inside the same transaction, deleting by txtid,
                ' which equals str in this branch.
                PP_delete_details(tran)
            End If

            ''Detail rows
            For Each row As DataGridViewRow In dgv.Rows
                ' Skips the grid's empty placeholder row for new entries, so it is not saved as a
                ' blank detail.
                If Not row.IsNewRow Then
                    cmd = "INSERT INTO tbltestdetails (hid, val1, val2, val3, val4, val5, min, max, mf, testcode, indv_method) VALUES (@hid, @val1, @val2, @val3, @val4, @val5, @min, @max, @mf, @testcode, @indv_method)"

                    Using cmdInsertDetail As New SQLiteCommand(cmd, con, tran)
                        cmdInsertDetail.Parameters.AddWithValue("@hid", SafeString(str))
                        cmdInsertDetail.Parameters.AddWithValue("@val1", SafeString(row.Cells("val1").Value))
                        cmdInsertDetail.Parameters.AddWithValue("@val2", SafeString(row.Cells("val2").Value))
                        cmdInsertDetail.Parameters.AddWithValue("@val3", SafeString(row.Cells("val3").Value))
                        cmdInsertDetail.Parameters.AddWithValue("@val4", SafeString(row.Cells("val4").Value))
                        cmdInsertDetail.Parameters.AddWithValue("@val5", SafeString(row.Cells("val5").Value))
                        cmdInsertDetail.Parameters.AddWithValue("@min", SafeString(row.Cells("min").Value))
                        cmdInsertDetail.Parameters.AddWithValue("@max", SafeString(row.Cells("max").Value))
                        cmdInsertDetail.Parameters.AddWithValue("@mf", SafeString(row.Cells("mf").Value))
                        cmdInsertDetail.Parameters.AddWithValue("@testcode", SafeString(row.Cells("testcode").Value))
                        cmdInsertDetail.Parameters.AddWithValue("@indv_method", SafeString(row.Cells("method").Value))
                        cmdInsertDetail.ExecuteNonQuery()
                    End Using
                End If
            Next
            tran.Commit()
            ' txtid changes only after the commit, so a failed first save leaves the form in the
            ' new-entry state and the next attempt inserts again.
            txtid.Text = str
            MsgBox("Data Saved.", MsgBoxStyle.Information)
        Catch ex As Exception
            tran.Rollback()
            MsgBox("Data Not Saved. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every detail row of the header in txtid. It must get the caller's open transaction
    ''' so that the delete rolls back together with the reinsert.
    ''' </summary>
    Private Sub PP_delete_details(ByVal tran As SQLiteTransaction)
        Dim cmd As String

        cmd = "delete from tbltestdetails where hid=@hid"
        daH.DeleteCommand = New SQLiteCommand(cmd, con, tran)
        daH.DeleteCommand.Parameters.AddWithValue("@hid", txtid.Text)
        daH.DeleteCommand.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' The testcode in cell 11 selects the rows each panel loads, and it is also written into that
    ''' panel's combo, which the panel's own add and save read. Reference ranges are also filtered
    ''' by the current txtid.
    ''' </summary>
    Private Sub dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellClick
        ' Columns: 0 is Edit (hidden, reference ranges), 1 is delete, 2 is Column1 (hidden,
        ' suggestions). Cells(11) is the testcode column. A header click (row -1) does nothing.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 1 Then
            ' This removes the row only from the grid; its database row goes on the next save,
            ' because the details are then replaced as a whole.
            dgv.Rows.Remove(dgv.Rows(e.RowIndex))
        ElseIf e.ColumnIndex = 2 Then
            PP_Fill_Sugg(dgv.Rows(e.RowIndex).Cells(11).Value)
            cmbtcode.Text = dgv.Rows(e.RowIndex).Cells(11).Value
            GroupBox3.Visible = True
        ElseIf e.ColumnIndex = 0 Then
            PP_Fill_Rrange(dgv.Rows(e.RowIndex).Cells(11).Value)
            cmbtestcode.Text = dgv.Rows(e.RowIndex).Cells(11).Value
            GroupBox4.Visible = True
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        PP_ClearAll()
    End Sub

    ''' <summary>
    ''' Moves the selected row up one place and keeps the same column selected, e.g. row 3 is
    ''' removed and reinserted at index 2. Row 0 cannot move up. Any exception, such as no selected
    ''' cell making SelectedCells(0) fail, ends the move silently.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        With dgv
            Try
                Dim SelectedRowIndex As Integer
                Dim SelectedColumnIndex As Integer
                Dim UpRow As DataGridViewRow

                SelectedRowIndex = .SelectedCells(0).OwningRow.Index

                If SelectedRowIndex = 0 Then Exit Sub

                SelectedColumnIndex = .SelectedCells(0).OwningColumn.Index

                With .Rows
                    UpRow = .Item(SelectedRowIndex)
                    .Remove(UpRow)
                    .Insert(SelectedRowIndex - 1, UpRow)
                End With

                .ClearSelection()
                .Rows(SelectedRowIndex - 1).Cells(SelectedColumnIndex).Selected = True
                .FirstDisplayedScrollingRowIndex = (SelectedRowIndex - 1)
                .CurrentCell = .Item(.FirstDisplayedCell.ColumnIndex, SelectedRowIndex - 1)
            Catch
                Exit Sub
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Moves the selected row down one place. After Remove the later rows shift up, so inserting at
    ''' index + 1 puts the row after its old neighbour: row 2 ends up at 3, and the old row 3 at 2.
    ''' A row that is already last stays put.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        With dgv
            Dim RowCount As Integer = .Rows.Count
            If .SelectedCells.Count = 0 Then Exit Sub
            Dim SelectedRowIndex As Integer = .SelectedCells(0).OwningRow.Index
            If SelectedRowIndex = RowCount - 1 Then Exit Sub

            Dim SelectedColumnIndex As Integer = .SelectedCells(0).OwningColumn.Index

            With .Rows
                Dim DownRow As DataGridViewRow = .Item(SelectedRowIndex)
                .Remove(DownRow)
                .Insert(SelectedRowIndex + 1, DownRow)
            End With

            .ClearSelection()
            .Rows(SelectedRowIndex + 1).Cells(SelectedColumnIndex).Selected = True
            .FirstDisplayedScrollingRowIndex = (SelectedRowIndex + 1)
            ' As in LinkLabel2: where the grid gives no FirstDisplayedCell (Mono), the moved row stays
            ' selected without becoming the current cell.
            Try
                .CurrentCell = .Item(.FirstDisplayedCell.ColumnIndex, SelectedRowIndex + 1)
            Catch
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Adds a suggestion row under the test code selected in cmbtcode, using its value (the
    ''' testcode), not its shown text. The Abnormal cell gets the CheckState, which PP_Save_Sugg
    ''' stores.
    ''' </summary>
    Private Sub btnadd_billing_Click(sender As Object, e As EventArgs) Handles btnadd_billing.Click
        With dgv1
            .Rows.Add()
            .Rows(.Rows.Count - 1).Cells("tcode").Value = cmbtcode.SelectedValue.ToString()
            .Rows(.Rows.Count - 1).Cells("test").Value = txtsuggestion.Text
            .Rows(.Rows.Count - 1).Cells("sc").Value = txtsc.Text
            .Rows(.Rows.Count - 1).Cells("Abnormal").Value = CheckBox1.CheckState

        End With
        ''Resize
        GlobalValues.PP_DGVAutoResize_Global(dgv1)

    End Sub

    ''' <summary>
    ''' Column 0 removes the clicked row; a header click (row -1) is ignored. Nothing is written
    ''' until Button2 saves the panel.
    ''' </summary>
    Private Sub dgv1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellClick
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then
            dgv1.Rows.Remove(dgv1.Rows(e.RowIndex))
        End If
    End Sub

    ''' <summary>
    ''' Lists the detail rows of header id, showing val1 and using testcode as the value. The id is
    ''' quoted with its single quotes doubled, so a'b becomes 'a''b'.
    ''' </summary>
    Public Sub PP_Fill_Testcodes(ByVal id As String)
        GlobalValues.PP_FillCombo(cmbtcode, "SELECT testcode,val1 FROM tbltestdetails where hid='" & Replace(id, "'", "''") & "'", "val1", "testcode")

    End Sub

    ''' <summary>
    ''' Suggestions belong to a saved header, so the panel opens only once txtid is set.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        If txtid.Text = "" Then
            MsgBox("Error")
            Exit Sub
        End If
        PP_Fill_Testcodes(txtid.Text)

        GroupBox3.Visible = True
    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        GroupBox3.Visible = False
    End Sub

    Private Sub LinkLabel6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        GroupBox4.Visible = False

    End Sub

    ''' <summary>
    ''' Hands the current header id to autorefrange's PP_Filldetails and shows that form; an unsaved
    ''' header is refused first.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        If txtid.Text = "" Then
            MsgBox("Error")
            Exit Sub
        End If

        autorefrange.PP_Filldetails(txtid.Text)
        autorefrange.Show()
    End Sub

    ''' <summary>
    ''' Adds a reference range row; the proid cell takes the test code from cmbtestcode, the same
    ''' code that PP_Save_Rrange deletes by.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        With dgvrr
            .Rows.Add()
            .Rows(.Rows.Count - 1).Cells("proid").Value = cmbtestcode.Text
            .Rows(.Rows.Count - 1).Cells("rrname").Value = txtrr.Text
            .Rows(.Rows.Count - 1).Cells("rrsc").Value = txtrrsc.Text
            .Rows(.Rows.Count - 1).Cells("hi").Value = txthi.Text
            .Rows(.Rows.Count - 1).Cells("low").Value = txtlow.Text

        End With
        ''Resize
        GlobalValues.PP_DGVAutoResize_Global(dgvrr)
    End Sub

    ''' <summary>
    ''' As in dgv1, column 0 removes the clicked row from the grid only.
    ''' </summary>
    Private Sub dgvrr_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvrr.CellClick
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then
            dgvrr.Rows.Remove(dgvrr.Rows(e.RowIndex))
        End If
    End Sub

    ''' <summary>
    ''' Empties dgv1 before the query runs, so a test code with no suggestions leaves an empty grid
    ''' rather than the previous code's rows.
    ''' </summary>
    Private Sub PP_Fill_Sugg(ByVal id As String)
        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter
        dgv1.DataSource = Nothing
        dgv1.RowCount = 0
        da.SelectCommand = New SQLiteCommand("select suname,proid,susc,abnormal from tblsuggestions where proid=@proid", GlobalValues.con)
        da.SelectCommand.Parameters.AddWithValue("@proid", id)
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            dgv1.RowCount = 0
            ' Set before the rows are added: under Mono, set after them, it leaves the rows too low for their text.
            dgv1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            dgv1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

            For Each Row As DataRow In dt.Rows
                With dgv1
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells("test").Value = (Row("suname"))
                    .Rows(.Rows.Count - 1).Cells("tcode").Value = (Row("proid"))
                    .Rows(.Rows.Count - 1).Cells("sc").Value = (Row("susc"))
                    ' abnormal is stored as text; Val turns "1" into 1, which is Checked, and
                    ' non-numeric text into 0, which is Unchecked.
                    .Rows(.Rows.Count - 1).Cells("abnormal").Value = CType(Val(Row("abnormal").ToString), CheckState)
                End With

            Next
            dt.Clear()
            ''Resize
            GlobalValues.PP_DGVAutoResize_Global(dgv1)
        End If
    End Sub

    ''' <summary>
    ''' Loads ranges only where both the test code and the current header id match, so the same code
    ''' under another header is not shown. As in PP_Fill_Sugg, the grid is emptied before the query.
    ''' </summary>
    Private Sub PP_Fill_Rrange(ByVal id As String)
        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter
        dgvrr.DataSource = Nothing
        dgvrr.RowCount = 0
        da.SelectCommand = New SQLiteCommand("SELECT rrid,rrname,proid,rrsc,testid,hi,low FROM tblrefrange where proid=@proid and testid=@testid", GlobalValues.con)
        da.SelectCommand.Parameters.AddWithValue("@proid", id)
        da.SelectCommand.Parameters.AddWithValue("@testid", txtid.Text)
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            dgvrr.RowCount = 0
            ' Set before the rows are added: under Mono, set after them, it leaves the rows too low for their text.
            dgvrr.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            dgvrr.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

            For Each Row As DataRow In dt.Rows
                With dgvrr
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells("proid").Value = (Row("proid"))
                    .Rows(.Rows.Count - 1).Cells("rrname").Value = (Row("rrname"))
                    .Rows(.Rows.Count - 1).Cells("rrsc").Value = (Row("rrsc"))
                    .Rows(.Rows.Count - 1).Cells("hi").Value = (Row("hi"))
                    .Rows(.Rows.Count - 1).Cells("low").Value = (Row("low"))
                End With

            Next
            dt.Clear()
            ''Resize
            GlobalValues.PP_DGVAutoResize_Global(dgvrr)
        End If
    End Sub

    ''' <summary>
    ''' Replaces the suggestions of the test code selected in cmbtcode: first it deletes them, then
    ''' it inserts every row of dgv1, each with the current txtid as testid. The delete covers only
    ''' the selected code, while each inserted row takes proid from its own tcode cell.
    ''' </summary>
    Private Sub PP_Save_Sugg()


        Dim daG As New SQLiteDataAdapter
        Dim cmd As String
        Dim tran As SQLiteTransaction = con.BeginTransaction()


        Dim tcode As String
        Dim sc As String
        Dim abnormalFlag As String
        Dim testname As String


        Try
            cmd = "delete from tblsuggestions where proid=@proid "

            daG.DeleteCommand = New SQLiteCommand(cmd, con, tran)
            ' With nothing selected in cmbtcode, SelectedValue is Nothing and this line throws, so
            ' the Catch rolls the transaction back before anything is deleted.
            daG.DeleteCommand.Parameters.AddWithValue("@proid", cmbtcode.SelectedValue.ToString())
            daG.DeleteCommand.ExecuteNonQuery()


            For Each row As DataGridViewRow In dgv1.Rows

                ' A Nothing cell stays Nothing in these strings, and SafeString stores it as "".
                testname = row.Cells("test").Value
                tcode = row.Cells("tcode").Value
                sc = row.Cells("sc").Value

                ' A missing flag is stored as "0", which PP_Fill_Sugg reads back as Unchecked.
                If IsDBNull(row.Cells("abnormal").Value) Or IsNothing(row.Cells("abnormal").Value) Then
                    abnormalFlag = "0"
                Else
                    abnormalFlag = row.Cells("abnormal").Value
                End If

                cmd = "insert into tblsuggestions (suname,proid,susc,testid,abnormal)"
                cmd = cmd + " values(@suname,@proid,@susc,@testid,@abnormal)"


                daG.InsertCommand = New SQLiteCommand(cmd, con, tran)
                daG.InsertCommand.Parameters.AddWithValue("@suname", SafeString(testname))
                daG.InsertCommand.Parameters.AddWithValue("@proid", SafeString(tcode))
                daG.InsertCommand.Parameters.AddWithValue("@susc", SafeString(sc))
                daG.InsertCommand.Parameters.AddWithValue("@testid", SafeString(txtid.Text))
                daG.InsertCommand.Parameters.AddWithValue("@abnormal", SafeString(abnormalFlag))
                daG.InsertCommand.ExecuteNonQuery()

            Next

            tran.Commit()
            MsgBox("Data Saved..," & Err.Description & "", MsgBoxStyle.Information)


        Catch ex As Exception
            tran.Rollback()
            MsgBox("Data Not Saved..," & Err.Description & "", MsgBoxStyle.Critical)
        End Try

    End Sub


    ''' <summary>
    ''' Replaces the reference ranges of the current header and of the test code in cmbtestcode. The
    ''' delete and the inserts share one transaction, so a failed insert keeps the old ranges.
    ''' </summary>
    Private Sub PP_Save_Rrange()


        Dim daG As New SQLiteDataAdapter
        Dim cmd As String
        Dim tran As SQLiteTransaction = con.BeginTransaction()


        Dim rrname As String
        Dim sc As String
        Dim proid As String
        Dim hi As String
        Dim low As String


        Try
            cmd = "delete from tblrefrange where testid=@testid and proid=@proid "

            daG.DeleteCommand = New SQLiteCommand(cmd, con, tran)
            daG.DeleteCommand.Parameters.AddWithValue("@testid", txtid.Text)
            daG.DeleteCommand.Parameters.AddWithValue("@proid", cmbtestcode.Text)
            daG.DeleteCommand.ExecuteNonQuery()


            For Each row As DataGridViewRow In dgvrr.Rows

                proid = row.Cells("proid").Value
                rrname = row.Cells("rrname").Value
                sc = row.Cells("rrsc").Value
                hi = row.Cells("hi").Value
                low = row.Cells("low").Value


                cmd = "insert into tblrefrange (rrname,proid,rrsc,testid,hi,low)"
                cmd = cmd + " values(@rrname,@proid,@rrsc,@testid,@hi,@low)"


                daG.InsertCommand = New SQLiteCommand(cmd, con, tran)
                daG.InsertCommand.Parameters.AddWithValue("@rrname", SafeString(rrname))
                daG.InsertCommand.Parameters.AddWithValue("@proid", SafeString(proid))
                daG.InsertCommand.Parameters.AddWithValue("@rrsc", SafeString(sc))
                daG.InsertCommand.Parameters.AddWithValue("@testid", SafeString(txtid.Text))
                daG.InsertCommand.Parameters.AddWithValue("@hi", SafeString(hi))
                daG.InsertCommand.Parameters.AddWithValue("@low", SafeString(low))
                daG.InsertCommand.ExecuteNonQuery()

            Next

            tran.Commit()
            MsgBox("Data Saved..," & Err.Description & "", MsgBoxStyle.Information)


        Catch ex As Exception
            tran.Rollback()
            MsgBox("Data Not Saved..," & Err.Description & "", MsgBoxStyle.Critical)
        End Try

    End Sub



    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PP_Save_Sugg()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        PP_Save_Rrange()
    End Sub

    ''' <summary>
    ''' Reloads the suggestions of the code selected in cmbtcode, which drops any unsaved rows in
    ''' dgv1; nothing selected makes ToString throw.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        PP_Fill_Sugg(cmbtcode.SelectedValue.ToString())
    End Sub

    Private Sub LinkLabel8_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        System.Diagnostics.Process.Start("https://tutorials.example/videos")
    End Sub

    ''' <summary>
    ''' While the box is checked, val5 holds the fixed, read-only text "heading", so every row added
    ''' by btnadd carries it; unchecking empties val5 and makes it editable again.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            txtval5.Text = "heading"
            txtval5.ReadOnly = True
        Else
            txtval5.Text = ""
            txtval5.ReadOnly = False
        End If
    End Sub
End Class
