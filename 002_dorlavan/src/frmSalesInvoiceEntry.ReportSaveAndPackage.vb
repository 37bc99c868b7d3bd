' Saves and reloads lab report results for an invoice line on the sales invoice entry form, and
' adds test packages to an invoice. PP_SaveReport writes a report header, which it inserts when
' txtrepid is empty and updates otherwise. It then replaces that header's detail rows with the
' rows in dgv2 and marks the invoice line's reporting as Done, all in one SQLite transaction.
' PP_Filldetails_report reads the same tables back into the text boxes and dgv2, and it sets
' txtrepid, so a later save takes the update path. Button3 checks the grid, saves, can open the
' print form, and then clears the report fields. txtaddpack adds a package row to dgv, saves the
' invoice, and inserts one pending detail line for each test id in the package's comma-separated
' list.
Option Compare Text

Imports System.ComponentModel
Imports System.Data
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports ThoughtWorks.QRCode.Codec

Partial Public Class frmSalesInvoiceEntry
    Inherits System.Windows.Forms.Form

#Region "Report"

    Private Function PP_SaveReport() As Boolean
        ' Every command below uses this transaction, so the header write, the detail replacement
        ' and the status update are committed or rolled back together.
        Dim tran As SQLiteTransaction = con.BeginTransaction()
        Dim str, v1, v2, v3, v4, v5, vmin, vmax, bold, testcode, vmethod As String
        Dim edate As String

        Dim id As String

        ' The date text is parsed with the current culture and stored as zero-padded
        ' year-month-day hour:minute text, which sorts in time order.
        edate = CDate(txtreportingdate.Text).ToString("yyyy-MM-dd HH:mm")

        Try

            '-----------------saving header-------------
            If txtrepid.Text = "" Then
                ' Both statements run in one ExecuteScalar call, so the scalar comes from the
                ' trailing SELECT. That gives the reid generated by this insert on this
                ' connection.
                str = "INSERT INTO tblreportheader (heading, billingid, userid, repdate, method, repno, comment, newpage) " + _
                 "VALUES (@heading, @billingid, @userid, @repdate, @method, @repno, @comment, @newpage); SELECT last_insert_rowid();"

                'INSERT
                Using cmd_h As SQLiteCommand = New SQLiteCommand(str, con, tran)
                    With cmd_h.Parameters
                        .AddWithValue("@heading", txtheading.Text)
                        .AddWithValue("@billingid", txtbillingid.Text)
                        .AddWithValue("@userid", My.Forms.MDIParent1.Label2.Text)
                        .AddWithValue("@repdate", edate)
                        .AddWithValue("@method", txtmethod.Text)
                        .AddWithValue("@repno", txtrepno.Text)
                        .AddWithValue("@comment", txtcomment.Rtf)
                        ' The CheckState enum is stored as its integer value, which
                        ' PP_Filldetails_report turns back with CInt when it loads the report.
                        .AddWithValue("@newpage", cbnewpage.CheckState)

                    End With
                    id = cmd_h.ExecuteScalar().ToString ' This executes the insert and returns the new database id
                End Using
            Else
                'UPDATE
                str = "UPDATE tblreportheader SET heading=@heading, method=@method, comment=@comment, repdate=@repdate, newpage=@newpage WHERE reid=@reid"

                ' Only these five header fields change on update; billingid, userid and repno keep
                ' the values they had when the header was first inserted.
                Using cmd_update As SQLiteCommand = New SQLiteCommand(str, con, tran)
                    With cmd_update.Parameters
                        .AddWithValue("@heading", txtheading.Text)
                        .AddWithValue("@method", txtmethod.Text)
                        .AddWithValue("@comment", txtcomment.Rtf)
                        .AddWithValue("@repdate", edate)
                        .AddWithValue("@newpage", cbnewpage.CheckState)
                        .AddWithValue("@reid", txtrepid.Text)
                    End With
                    cmd_update.ExecuteNonQuery()
                End Using
                id = txtrepid.Text
                ' The old details are deleted inside the same transaction so the loop below writes
                ' the complete current set. A rollback brings the deleted rows back if a later
                ' insert fails.
                PP_delete_reportdetails(tran)

            End If

            ' insert In details or report
            For Each row As DataGridViewRow In dgv2.Rows

                '-------------------SAVING REPORT DETAILS
                If Not row.IsNewRow Then
                    ' The cell values are converted to String when they are assigned to these
                    ' variables.
                    v1 = row.Cells("val1").Value
                    v2 = row.Cells("val2").Value
                    v3 = row.Cells("val3").Value
                    v4 = row.Cells("val4").Value
                    v5 = row.Cells("val5").Value
                    vmin = row.Cells("min").Value
                    vmax = row.Cells("max").Value
                    ' A bold cell that is empty or DBNull is stored as "0", so every detail row
                    ' gets an explicit flag.
                    If IsDBNull(row.Cells("bold").Value) Or IsNothing(row.Cells("bold").Value) Then
                        bold = "0"
                    Else
                        bold = row.Cells("bold").Value
                    End If

                    testcode = row.Cells("testcode").Value
                    vmethod = row.Cells("method").Value
                    str = "INSERT INTO tblreportdetails (reid, val1, val2, val3, val4, val5, min, max, bold, testcode, indv_method)" + _
                " VALUES (@reid, @val1, @val2, @val3, @val4, @val5, @min, @max, @bold, @testcode, @indv_method)"

                    ' A new command is built for each grid row, and all of them carry the header
                    ' id taken from either branch above.
                    Using cmd_deatils As SQLiteCommand = New SQLiteCommand(str, con, tran)
                        With cmd_deatils.Parameters
                            .AddWithValue("@reid", id)
                            .AddWithValue("@val1", v1)
                            .AddWithValue("@val2", v2)
                            .AddWithValue("@val3", v3)
                            .AddWithValue("@val4", v4)
                            .AddWithValue("@val5", v5)
                            .AddWithValue("@min", vmin)
                            .AddWithValue("@max", vmax)
                            .AddWithValue("@bold", bold)
                            .AddWithValue("@testcode", testcode)
                            .AddWithValue("@indv_method", vmethod)
                        End With
                        cmd_deatils.ExecuteNonQuery()
                    End Using
                End If
            Next

            'update reporting-done
            str = "UPDATE tblSalesInvoiceDetails SET reporting='Done' WHERE id=@id"

            ' txtbillingid holds the invoice detail id (tblreportheader.billingid joins to
            ' tblSalesInvoiceDetails.id), so only that one invoice line is marked Done.
            Using cmd_UD As SQLiteCommand = New SQLiteCommand(str, con, tran)
                With cmd_UD.Parameters
                    .AddWithValue("@id", txtbillingid.Text)
                End With

                cmd_UD.ExecuteNonQuery()
            End Using


            ' The grid is recoloured only after the commit, so dgv shows Done only for data that
            ' was actually saved.
            tran.Commit()
            'update  grid reporting---
            For Each row As DataGridViewRow In dgv.Rows
                ' Option Compare Text makes this a case-insensitive text comparison between the
                ' cell value and the billing id.
                If row.Cells("did").Value = txtbillingid.Text Then
                    row.Cells("Reporting").Value = "Done"
                    row.Cells(5).Style.BackColor = Color.PaleTurquoise
                    row.Cells(7).Style.BackColor = Color.PaleTurquoise
                    row.Cells(5).Style.ForeColor = Color.DarkGreen
                    row.Cells(7).Style.ForeColor = Color.DarkGreen

                End If
            Next
            Return True
        Catch ex As Exception
            ' The rollback undoes the header insert or update, the detail delete and any detail
            ' inserts made so far.
            tran.Rollback()
            MsgBox("Data Not Saved. " & ex.Message, MsgBoxStyle.Critical)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' The delete is keyed on txtrepid, so it only has an effect on the update path, where that box
    ''' holds an existing reid.
    ''' </summary>
    Private Sub PP_delete_reportdetails(ByVal tran As SQLiteTransaction)
        Dim str As String
        str = "delete from tblreportdetails where reid=@reid"
        daH.DeleteCommand = New SQLiteCommand(str, con, tran)
        daH.DeleteCommand.Parameters.AddWithValue("@reid", txtrepid.Text)
        daH.DeleteCommand.ExecuteNonQuery()
    End Sub

    ' report

    Sub PP_Filldetails_report(ByVal billid As String)

        Dim dt As DataTable = New DataTable
        Dim dadetails As SQLiteDataAdapter = New SQLiteDataAdapter
        Dim str As String

        ' These are inner joins, so a report with no detail rows returns nothing and the form is
        ' left unchanged. Each detail gives one row, ordered by redid, with the header and client
        ' fields repeated, which is why the fields below are read from row 0.
        str = "select b.id,b.headerid,a.invno,a.edate,a.ddate,c.clientid,c.clientname,c.adress,c.mobile,c.sex,c.age,b.productname,b.productid,b.unit,d.reid,d.heading,d.billingid,d.userid,d.repdate,d.method,d.repno,d.comment,f.redid,f.reid,f.val1,f.val2,f.val3,f.val4,f.val5,f.min,f.max,f.bold,f.testcode,f.indv_method,d.newpage from tblSalesInvoiceHeader a, tblSalesInvoiceDetails b, tblclient c, tblreportheader d ," +
            " tblreportdetails f where a.id=b.headerid and a.clientid=c.clientid and d.billingid=b.id and d.reid=f.reid and b.id=@billid order by f.redid asc"
        dadetails.SelectCommand = New SQLiteCommand(str, con)
        dadetails.SelectCommand.Parameters.AddWithValue("@billid", billid)
        dadetails.Fill(dt)

        If Not dt.Rows.Count = 0 Then
            txtproid.Text = dt.Rows(0)("productid").ToString()
            ' Filling txtrepid makes the next PP_SaveReport update this header instead of
            ' inserting a new one.
            txtrepid.Text = dt.Rows(0)("reid").ToString()
            txtbillingid.Text = dt.Rows(0)("id").ToString()
            txtrepno.Text = dt.Rows(0)("repno").ToString()
            txtheading.Text = dt.Rows(0)("heading").ToString()
            txtmethod.Text = dt.Rows(0)("method").ToString()
            ' Comments are saved as RTF; when the stored text is not valid RTF, setting Rtf throws
            ' and the raw text is shown instead.
            Try
                txtcomment.Rtf = dt.Rows(0)("comment").ToString()
            Catch ex As Exception
                txtcomment.Text = dt.Rows(0)("comment").ToString()
            End Try

            txtreportingdate.Text = dt.Rows(0)("repdate").ToString()
            cbnewpage.CheckState = CInt(dt.Rows(0)("newpage").ToString())

            txthsn.Text = dt.Rows(0)("unit").ToString()
            ' The existing rows are cleared first so that reloading the report does not add its
            ' rows to the old ones.
            dgv2.RowCount = 0
            For Each row As DataRow In dt.Rows
                With dgv2
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells("val1").Value = row("val1")
                    .Rows(.Rows.Count - 1).Cells("val2").Value = row("val2")
                    .Rows(.Rows.Count - 1).Cells("val3").Value = row("val3")
                    .Rows(.Rows.Count - 1).Cells("val4").Value = row("val4")
                    .Rows(.Rows.Count - 1).Cells("val5").Value = row("val5")
                    .Rows(.Rows.Count - 1).Cells("min").Value = row("min")
                    .Rows(.Rows.Count - 1).Cells("max").Value = row("max")
                    .Rows(.Rows.Count - 1).Cells("bold").Value = row("bold")
                    .Rows(.Rows.Count - 1).Cells("testcode").Value = row("testcode")
                    .Rows(.Rows.Count - 1).Cells("method").Value = row("indv_method")


                End With
            Next
            dt.Clear()
            PP_DGVAutoResize_Global(dgv2)
            dgv2.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            dgv2.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

            dgv2.Select()
            ' Puts the cursor on column index 4 of the first row; that row always exists because
            ' dt had at least one row.
            dgv2.CurrentCell = dgv2(4, 0)

        End If


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If txtbillingid.Text = "" Then
            MsgBox("No Data Found.")
            Exit Sub
        End If

        Dim btn As String
        check_validity(txtdate.Text)

        ' here insert or update
        For Each row As DataGridViewRow In dgv2.Rows
            Try
                ' For each row whose column 8 is not "0", column 4 must be numeric. The first row
                ' that fails shows the value of column 2 in an English and Hindi message and stops
                ' the save before anything is written.
                If row.Cells(8).Value <> "0" Then
                    If IsNumeric(row.Cells(4).Value) Then

                    Else
                        MsgBox("Invalid value entered in " & row.Cells(2).Value & " field. " & "enter numeric value or enter 0 in min and max colunm." & Environment.NewLine & "(" & row.Cells(2).Value & " फ़ील्ड में अमान्य मान दर्ज किया गया। संख्यात्मक मान दर्ज करें या न्यूनतम और अधिकतम कॉलम में 0 दर्ज करें।)", MsgBoxStyle.OkOnly, "Update")
                        Exit Sub
                    End If
                End If
            Catch ex As DivideByZeroException

            End Try

        Next

        ' When the save fails, PP_SaveReport has already rolled back and shown the error, so the
        ' fields are kept for another try.
        If Not PP_SaveReport() Then Exit Sub
        btn = MsgBox("Data Saved. Do you want print report ?", MsgBoxStyle.YesNo)
        If btn = vbYes Then
            ' Closing an open Print form first makes the default instance a fresh one, so it reads
            ' the values set below when it is shown.
            If IsFormOpen(My.Forms.Print) Then
                My.Forms.Print.Close()

            End If
            My.Forms.Print.txtactivereport.Text = "cbc_dc"
            My.Forms.Print.txtbillingid.Text = txtbillingid.Text
            My.Forms.Print.Show()

        ElseIf btn = vbNo Then

        End If
        ' The report fields and dgv2 are reset after every successful save, whichever answer was
        ' given to the print question.
        txtreportingdate.Text = Date.Now
        txtheading.Clear()
        txtbillingid.Clear()
        txtmethod.Clear()
        txtrepno.Clear()
        txtcomment.Clear()
        txtproid.Clear()
        txtrepid.Clear()
        dgv2.DataSource = Nothing
        dgv2.RowCount = 0
        dgv2.Refresh()
        dgv2.Enabled = True

    End Sub

    ''' <summary>
    ''' Ticks the slt checkbox on every invoice row.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        For Each row As DataGridViewRow In dgv.Rows
            row.Cells("slt").Value = True
        Next
    End Sub

    ''' <summary>
    ''' Clears the slt checkbox on every invoice row.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        For Each row As DataGridViewRow In dgv.Rows
            row.Cells("slt").Value = False
        Next
    End Sub
    ' delete in reportdetails
    Private Sub dgv2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv2.CellClick
        ' Column 1 works as a delete button. The row is removed only from the grid, and the
        ' database loses it at the next save because all details are rewritten then. RowIndex >= 0
        ' ignores header clicks.
        If e.ColumnIndex = 1 AndAlso e.RowIndex >= 0 Then
            dgv2.Rows.Remove(dgv2.Rows(e.RowIndex))

        End If
    End Sub
#End Region

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Loads the invoice with header id txtid into the print form before showing it.
        My.Forms.Print.PP_filldetails_Invoice(txtid.Text)
        My.Forms.Print.TextBox1.Text = txtid.Text ' Passing value : Billing ID
        My.Forms.Print.Show()
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        check_validity(txtdate.Text)
        PP_SaveHeader_And_Details()
    End Sub

    Private Sub txtaddpack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtaddpack.Click

        ' The connection is reopened if needed, because the package lookup and the insert below
        ' use it directly.
        If con.State = ConnectionState.Closed Then
            PP_Create_Connection()
        End If

        Dim d As Date = txtdate.Text
        Dim sdate As String = d.ToString("yyyy-MM-dd")

        ' This is a string comparison, and zero-padded year-month-day text orders the same way as
        ' the dates it holds, provided lblvalidity uses the same format.
        If sdate > My.Forms.frmBG.lblvalidity.Text Then
            MsgBox("Update Available, Please contact Admin")
            Exit Sub
        End If

        Dim subtotal As Decimal
        Dim str As String
        Dim status As Boolean = PP_Validation()
        If status = False Then
            Exit Sub
        End If

        Dim dt_pack As DataTable = New DataTable
        Dim dadetails As SQLiteDataAdapter = New SQLiteDataAdapter

        ' The package is looked up by the id selected in cmbpackage; every matching row adds a
        ' line to dgv.
        str = "SELECT packid,packname,packrate,packtest FROM tblpackage where packid=@packid"
        dadetails.SelectCommand = New SQLiteCommand(str, con)
        dadetails.SelectCommand.Parameters.AddWithValue("@packid", cmbpackage.SelectedValue.ToString())
        dadetails.Fill(dt_pack)

        If Not dt_pack.Rows.Count = 0 Then
            For Each row As DataRow In dt_pack.Rows
                With dgv
                    .Rows.Add()
                    ' The package line has productID 0 and reporting already Done, so it is only a
                    ' billing line; the individual tests are added below as Pending.
                    .Rows(.Rows.Count - 1).Cells("productID").Value = 0
                    .Rows(.Rows.Count - 1).Cells("productname").Value = cmbpackage.Text
                    .Rows(.Rows.Count - 1).Cells("type").Value = 0
                    .Rows(.Rows.Count - 1).Cells("unit").Value = 0
                    .Rows(.Rows.Count - 1).Cells("price").Value = row("packrate")
                    .Rows(.Rows.Count - 1).Cells("reporting").Value = "Done"
                    ' packtest is a comma-separated list of test ids used below; if several rows
                    ' match, the last row's list is kept.
                    txtpackagetest.Text = row("packtest")
                End With

                PP_DGVAutoResize_Global(dgv)
            Next

        End If
        'get the invoice subtotal
        ' if multiple else single product
        For Each row As DataGridViewRow In dgv.Rows
            ' Val returns 0 for empty or non-numeric prices, so such rows add nothing to the
            ' subtotal.
            subtotal = Val(subtotal) + Val(row.Cells("price").Value)
        Next
        txtsubtotal.Text = subtotal
        ' This saves the header and the grid, including the new package line, before the test
        ' lines are inserted; the insert below reads the header id from txtid.
        PP_SaveHeader_And_Details()


        ' start saving in details
        Try
            ' Each id gets its own parameter. For example "3, 7,12" becomes @testid0..@testid2
            ' bound to "3", "7" and "12" after Trim, giving IN (@testid0,@testid1,@testid2).
            Dim testIds As String() = txtpackagetest.Text.Split(","c)
            Dim testParams(testIds.Length - 1) As String
            For i As Integer = 0 To testIds.Length - 1
                testParams(i) = "@testid" & i.ToString()
            Next
            ' Each matching tbltestheader row becomes one detail line with qty 1, price and amount
            ' 0, and reporting Pending. Ids with no test row add nothing, and a repeated id still
            ' adds only one line because IN matches each test once.
            str = "INSERT INTO tblSalesInvoiceDetails ([headerid],[productid],[productname],[description],[unit],[qty],[price],[amount],[reporting])" +
                " SELECT @headerid,testid,productname,type,'','1','0','0','Pending'" &
                " FROM tbltestheader" &
                " WHERE testid IN (" & String.Join(",", testParams) & ");"

            ' This command has no transaction, so the header and package line saved above stay in
            ' place even if this insert fails.
            dadetails.InsertCommand = New SQLiteCommand(str, con)
            dadetails.InsertCommand.Parameters.AddWithValue("@headerid", txtid.Text)
            For i As Integer = 0 To testIds.Length - 1
                dadetails.InsertCommand.Parameters.AddWithValue(testParams(i), testIds(i).Trim())
            Next
            dadetails.InsertCommand.ExecuteNonQuery()
            ' The invoice grid is reloaded from the database so the new Pending test lines appear.
            PP_Filldetails(txtid.Text)

        Catch ex As Exception
            MsgBox("ERROR. " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        ' Shows the package selection panel.
        GroupBox5.Visible = True
    End Sub

    Private Sub btnpackclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpackclose.Click
        ' Hides the package selection panel.
        GroupBox5.Visible = False
    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub txtproduct_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtproduct.Leave
        'Check if child control has focus; if so, do nothing
        If lsttest.Focused Then Exit Sub

        'If focus was lost to something other than the child control
        'do your thing here.
        GroupBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Leaving the test list always hides the suggestion panel; leaving txtproduct hides it only
    ''' when the focus does not move into this list.
    ''' </summary>
    Private Sub lsttest_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsttest.Leave
        GroupBox2.Visible = False
    End Sub
End Class
