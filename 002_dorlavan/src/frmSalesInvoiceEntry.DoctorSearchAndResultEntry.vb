' Handles the invoice form's doctor lookup, Enter-key movement between patient fields, result
' entry for lab tests, and price correction on invoice lines. Text typed in txtdoctor is searched
' in SQLite and shown in lstdoctor, and picking an entry fills the doctor id and name. In the
' result grid dgv2, entering the result column loads suggestions and an age- and gender-based
' reference range, and a typed suggestion code is replaced by its full text. The Next button
' validates and saves the report, then moves dgv to the next invoice line and loads that line's
' saved report or tests, offering to print everything after the last line. Database work uses the
' shared connection con, mostly through the shared adapter daH, and Option Compare Text makes this
' file's string comparisons case-insensitive.
Option Compare Text

Imports System.Data.SQLite
Imports System.Data.OleDb

Imports System.ComponentModel
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports System.Drawing.Imaging

Imports System.Net.Mail

Partial Public Class frmSalesInvoiceEntry
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shows the Print form for the current billing id, passing the id to its rpttest routine and
    ''' to its own text box before the form appears.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs)
        Print.rpttest(txtbillingid.Text)
        Print.txtbillingid.Text = txtbillingid.Text
        Print.Show()
    End Sub

    Private Sub TextBox_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs)
        If e.KeyCode = Keys.Enter Then
        End If
        If e.KeyCode = Keys.Space Then
            MessageBox.Show("Success")
        End If
    End Sub
    Public Sub addItems(ByVal col As AutoCompleteStringCollection)
    End Sub
    ''' <summary>
    ''' Because of Option Compare Text, "Mrs." matches "MRS." and gives Female. A title in neither
    ''' list leaves cmbsex as it was.
    ''' </summary>
    Private Sub cmbtitle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbtitle.SelectedIndexChanged
        If cmbtitle.Text = "MR." Or cmbtitle.Text = "SHRI" Or cmbtitle.Text = "MAST." Then
            cmbsex.Text = "Male"
        ElseIf cmbtitle.Text = "MRS." Or cmbtitle.Text = "MS." Or cmbtitle.Text = "BABY" Or cmbtitle.Text = "SMT." Or cmbtitle.Text = "MISS" Then
            cmbsex.Text = "Female"
        End If
    End Sub
    ''' <summary>
    ''' Down moves into the suggestion list and selects its first entry, but only when the list has
    ''' entries. Enter skips straight to the product box.
    ''' </summary>
    Private Sub txtdoctor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtdoctor.KeyDown
        If e.KeyCode = Keys.Down And lstdoctor.Items.Count > 0 Then
            lstdoctor.Focus()
            lstdoctor.Items(0).Selected = True
        ElseIf e.KeyCode = Keys.Enter Then
            txtproduct.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The list stays visible when focus has moved into it, so arrowing down from the text box does
    ''' not hide it.
    ''' </summary>
    Private Sub txtdoctor_Leave(sender As Object, e As EventArgs) Handles txtdoctor.Leave
        If lstdoctor.Focused Then
        Else
            lstdoctor.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Refills lstdoctor on every change with up to 20 doctors in name order. Each item's text is
    ''' the docid and its second column is the upper-cased name, and the selection handlers read
    ''' both back.
    ''' </summary>
    Private Sub txtdoctor_TextChanged(sender As Object, e As EventArgs) Handles txtdoctor.TextChanged
        Dim wherestr As String
        lstdoctor.Items.Clear()
        Dim ds1 As New DataTable, sqlstring As String
        If txtdoctor.Text <> "" And txtdoctor.Text <> "--Select--" Then
            wherestr = "where docname LIKE @docname"
            sqlstring = "Select  docid,docname from tbldoctor  " & wherestr & "  order by docname limit 20"
            daH.SelectCommand = New SQLiteCommand(sqlstring, con)
            ' Typed "ram" becomes "%ram%", so it matches anywhere in docname, and SQLite's LIKE
            ' ignores case for ASCII letters.
            daH.SelectCommand.Parameters.AddWithValue("@docname", "%" & txtdoctor.Text.Trim & "%")
            daH.Fill(ds1)
            If ds1.Rows.Count > 0 Then
                With lstdoctor
                    For n = 0 To ds1.Rows.Count - 1
                        .Items.Add(ds1.Rows(n).Item("docid"), 0)
                        .Items(.Items.Count - 1).SubItems.Add(UCase(ds1.Rows(n).Item("docname")))
                    Next
                End With
                lstdoctor.Visible = True
            Else
                ' No match clears the stored id, so no id is left over from an earlier pick.
                txtdocid.Clear()
            End If
        Else
            ' Here wherestr was never assigned, so it concatenates as an empty string and the
            ' query lists the first 20 doctors with no filter. This branch runs when the box is
            ' empty or shows "--Select--".
            sqlstring = "Select docid,docname from tbldoctor  " & wherestr & "  order by docname limit 20"
            daH.SelectCommand = New SQLiteCommand(sqlstring, con)
            daH.Fill(ds1)
            If ds1.Rows.Count > 0 Then
                With lstdoctor
                    For n = 0 To ds1.Rows.Count - 1
                        .Items.Add(ds1.Rows(n).Item("docid"), 0)
                        .Items(.Items.Count - 1).SubItems.Add(UCase(ds1.Rows(n).Item("docname")))
                    Next
                End With
                lstdoctor.Visible = True
            Else
                txtdocid.Clear()
            End If
        End If
    End Sub
    Private Sub lstdoctor_KeyDown(sender As Object, e As KeyEventArgs) Handles lstdoctor.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Setting txtdoctor.Text runs the search again and shows the list. Moving focus to
            ' txtproduct afterwards fires lstdoctor_Leave, which hides the list, so the order of
            ' these lines matters.
            txtdocid.Text = lstdoctor.SelectedItems.Item(0).SubItems(0).Text
            txtdoctor.Text = lstdoctor.FocusedItem.SubItems(1).Text
            txtproduct.Focus()
        End If
    End Sub
    Private Sub lstdoctor_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstdoctor.MouseDoubleClick
        ' Works the same as Enter in the list: the id comes from the selected item and the name
        ' from the focused item.
        txtdocid.Text = lstdoctor.SelectedItems.Item(0).SubItems(0).Text
        txtdoctor.Text = lstdoctor.FocusedItem.SubItems(1).Text
        txtproduct.Focus()
    End Sub
    Private Sub lstdoctor_Leave(sender As Object, e As EventArgs) Handles lstdoctor.Leave
        lstdoctor.Visible = False
    End Sub
    Private Sub Button6_Click_1(sender As Object, e As EventArgs)
        docmaster.Show()
    End Sub

    Private Sub dgv2_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv2.CellEnter
        ' Column 4 holds the result, and cell 9 holds the code that both lookups below key on.
        If e.ColumnIndex = 4 Then
            ' A failure in the suggestion lookup is ignored and leaves gb3 as it was. The
            ' reference range lookup still runs.
            Try
                Dim ds1 As New DataTable, sqlstring As String
                Dim da1 As New SQLiteDataAdapter
                sqlstring = "SELECT proid,susc,suname FROM tblsuggestions where proid=@proid"
                da1.SelectCommand = New SQLiteCommand(sqlstring, con)
                da1.SelectCommand.Parameters.AddWithValue("@proid", Convert.ToString(dgv2.Rows(e.RowIndex).Cells(9).Value))
                da1.Fill(ds1)
                ' Old suggestion rows are cleared only when new ones are found. When there are
                ' none, gb3 is hidden but its previous rows remain.
                If ds1.Rows.Count <> 0 Then
                    dgv3.RowCount = 0
                    For Each dr As DataRow In ds1.Rows
                        With dgv3
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells("Column1").Value = dr("susc")
                            .Rows(.Rows.Count - 1).Cells("Column2").Value = dr("suname")
                            .Rows(.Rows.Count - 1).Cells("Column3").Value = dr("proid")
                        End With
                    Next
                    ds1.Clear()
                    Call PP_DGVAutoResize_Global(dgv3)
                    gb3.Visible = True
                Else
                    gb3.Visible = False
                End If
            Catch ex As Exception
            End Try

            ' Reference ranges fill in automatically only when autorefrange is 0. The newest row
            ' (highest arrid) for the test and gender whose age band contains the age in days
            ' wins. For example, 400 days falls in a band with daysfrom 365 and daysto 1825. The
            ' range text, low and high go into cells 6, 7 and 8, and with no match those cells
            ' keep their values.
            If My.Settings.autorefrange = 0 Then
                Try
                    Dim ds1 As New DataTable, sqlstring As String
                    Dim da1 As New SQLiteDataAdapter
                    sqlstring = "select refrange,hi,low FROM tblautorefrange where testcode=@testcode and gender= @gender and @agedays between daysfrom and daysto order by arrid desc limit 1"
                    da1.SelectCommand = New SQLiteCommand(sqlstring, con)
                    da1.SelectCommand.Parameters.AddWithValue("@testcode", Convert.ToString(dgv2.Rows(e.RowIndex).Cells(9).Value))
                    da1.SelectCommand.Parameters.AddWithValue("@gender", cmbsex.Text)
                    da1.SelectCommand.Parameters.AddWithValue("@agedays", txtagedays.Text)
                    da1.Fill(ds1)
                    If ds1.Rows.Count <> 0 Then
                        dgv2.Rows(e.RowIndex).Cells(6).Value = ds1.Rows(0).Item("refrange").ToString
                        dgv2.Rows(e.RowIndex).Cells(7).Value = ds1.Rows(0).Item("low").ToString
                        dgv2.Rows(e.RowIndex).Cells(8).Value = ds1.Rows(0).Item("hi").ToString
                        ds1.Clear()
                    Else

                    End If
                Catch ex As Exception

                End Try
            End If


        End If
    End Sub


    ''' <summary>
    ''' Replaces a short code typed in the result cell with its full suggestion text and copies that
    ''' suggestion's abnormal value into column 0. For example, "p" is upper-cased to "P", and if
    ''' tblsuggestions has susc "P" for this code, cell 4 becomes its suname.
    ''' </summary>
    Private Sub dgv2_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv2.CellValueChanged
        If dgv2.RowCount <> 0 Then
            If e.ColumnIndex = 4 Then
                ' Rows with no code in cell 9 keep the text as typed.
                If dgv2.Rows(e.RowIndex).Cells(9).Value <> "" Then
                    Try
                        Dim ds1 As New DataTable, sqlstring As String
                        Dim da1 As New SQLiteDataAdapter
                        sqlstring = "SELECT suname,abnormal FROM tblsuggestions where proid=@proid and susc=@susc"
                        da1.SelectCommand = New SQLiteCommand(sqlstring, con)
                        da1.SelectCommand.Parameters.AddWithValue("@proid", Convert.ToString(dgv2.Rows(e.RowIndex).Cells(9).Value))
                        da1.SelectCommand.Parameters.AddWithValue("@susc", dgv2.Rows(e.RowIndex).Cells(4).Value.ToString.ToUpper)
                        da1.Fill(ds1)
                        If ds1.Rows.Count <> 0 Then
                            ' Writing cell 4 raises this handler again, with the full name now
                            ' used as the code. When that nested call returns, this call shows
                            ' gb3.
                            dgv2.Rows(e.RowIndex).Cells(4).Value = ds1.Rows(0).Item("suname").ToString
                            dgv2.Rows(e.RowIndex).Cells(0).Value = ds1.Rows(0).Item("abnormal").ToString
                            ds1.Clear()
                            gb3.Visible = True
                        Else
                            gb3.Visible = False
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If
    End Sub

    Private Sub btnnext_Click(sender As Object, e As EventArgs) Handles btnnext.Click
        Call check_validity(txtdate.Text)
        ' Every row with a non-zero maximum in cell 8 needs a numeric result. With a maximum of
        ' "5.5", a result of "POSITIVE" stops the save with a message, while a maximum of "0"
        ' accepts any text.
        For Each er As DataGridViewRow In dgv2.Rows
            Try
                If er.Cells(8).Value <> "0" Then
                    If IsNumeric(er.Cells(4).Value) Then

                    Else
                        MsgBox("Invalid value entered in " & er.Cells(2).Value & " field. enter numeric value or enter 0 in min and max colunm." & Environment.NewLine & "(" & er.Cells(2).Value & " फ़ील्ड में अमान्य मान दर्ज किया गया। संख्यात्मक मान दर्ज करें या न्यूनतम और अधिकतम कॉलम में 0 दर्ज करें।)", , "Update")
                        Exit Sub
                    End If
                End If
            Catch ex As DivideByZeroException
            End Try
        Next
        ' Without a billing id there is no report to save.
        If txtbillingid.Text = "" Then
            MsgBox("No Data Found.")
            Exit Sub
        End If
        ' A report that was not saved stays on screen.
        If Not PP_SaveReport() Then Exit Sub
        ' Clearing the fields and the grid readies the form for the next line. Clearing
        ' txtbillingid also disables Panel4 through its TextChanged handler.
        txtreportingdate.Text = Date.Now
        txtheading.Clear()
        txtbillingid.Clear()
        txtmethod.Clear()
        txtrepno.Clear()
        txtcomment.Clear()
        txtproid.Clear()
        txtrepid.Clear()
        cbnewpage.CheckState = CheckState.Unchecked

        dgv2.DataSource = Nothing
        dgv2.RowCount = 0
        dgv2.Refresh()

        dgv2.Enabled = True
        ' If the current invoice row is not the last, move to the next one and load its report.
        ' The line and its cells come from the current row: the order of SelectedCells differs
        ' between Windows and Mono.
        If dgv.CurrentCell.RowIndex + 1 <> dgv.Rows.Count Then
            dgv.CurrentCell = dgv(dgv.CurrentCell.ColumnIndex, dgv.CurrentCell.RowIndex + 1)
            dgv.Rows(dgv.CurrentCell.RowIndex).Selected = True
            dgv.Rows(dgv.CurrentCell.RowIndex - 1).Selected = False
            ' A saved header for this billing id means the report already exists, so it is
            ' reloaded. Otherwise, when column 3 is non-zero, the line's tests are loaded and a
            ' new report number is assigned. A zero in column 3 leaves the result grid empty.
            Dim ds1 As New DataTable, sqlstring As String
            sqlstring = "select billingid from tblreportheader where billingid=@billingid "
            daH.SelectCommand = New SQLiteCommand(sqlstring, con)
            daH.SelectCommand.Parameters.AddWithValue("@billingid", Convert.ToString(dgv.CurrentRow.Cells(4).Value))
            daH.Fill(ds1)
            If ds1.Rows.Count <> 0 Then
                Call PP_Filldetails_report(dgv.CurrentRow.Cells(4).Value)
            Else
                If dgv.CurrentRow.Cells(3).Value <> 0 Then
                    Call PP_Filldetails_test(dgv.CurrentRow.Cells(3).Value, dgv.CurrentRow.Cells(4).Value)
                    Call PP_Repno()
                End If
            End If
            dgv2.Select()
            ' Column 4 of the first row is where results are typed, when the line has tests.
            If dgv2.RowCount <> 0 Then dgv2.CurrentCell = dgv2.Item(4, 0)
        Else
            Dim p1 As String
            p1 = MsgBox("Do You Want To Print All Reports?", vbYesNo)
            ' Every row is ticked so that the print handler prints all reports.
            If p1 = vbYes Then
                For Each p As DataGridViewRow In dgv.Rows
                    p.Cells("slt").Value = True
                Next
                btnreprint_Click(sender, e)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Panel4 can be used only while a billing id is loaded.
    ''' </summary>
    Private Sub txtbillingid_TextChanged(sender As Object, e As EventArgs) Handles txtbillingid.TextChanged
        If txtbillingid.Text = "" Then
            Panel4.Enabled = False
        Else
            Panel4.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Double-clicking a price in column 7 opens the rate-change box with that price and the line's
    ''' column 4 value. btnchangerate_Click matches that value against the "did" column and uses it
    ''' as the detail row id.
    ''' </summary>
    Private Sub dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellDoubleClick
        If e.ColumnIndex = 7 AndAlso e.RowIndex >= 0 Then
            txtprice.Text = dgv.Rows(e.RowIndex).Cells(7).Value
            txtdid.Text = dgv.Rows(e.RowIndex).Cells(4).Value
            gbpricechange.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Recomputes the subtotal at the new rate and writes the header and detail updates in one
    ''' transaction. Either both updates are stored, or on any error neither is.
    ''' </summary>
    Private Sub btnchangerate_Click(sender As Object, e As EventArgs) Handles btnchangerate.Click
        Dim tra As SQLiteTransaction
        tra = con.BeginTransaction()

        Try
            Dim x As Decimal
            For Each dr As DataGridViewRow In dgv.Rows
                ' The line being changed counts at its new rate.
                If dr.Cells("did").Value = txtdid.Text Then dr.Cells("price").Value = txtprice.Text
                ' Val reads the leading number and gives 0 for empty or non-numeric text. For
                ' example, prices of 200, 300 and 150, with the 300 line changed to 250, give a
                ' subtotal of 600.
                x = Val(x) + Val(dr.Cells("price").Value)
            Next
            txtsubtotal.Text = x

            ' Each date box must hold a date that can be parsed. Otherwise the conversion throws
            ' and the transaction is rolled back.
            Dim d1 As Date = txtdate.Text
            Dim co As String
            co = d1.Year.ToString + "-" + d1.Month.ToString + "-" + d1.Day.ToString + " " + d1.Hour.ToString + ":" + d1.Minute.ToString
            d1 = txtddate.Text
            Dim cd As String
            cd = d1.Year.ToString + "-" + d1.Month.ToString + "-" + d1.Day.ToString + " " + d1.Hour.ToString + ":" + d1.Minute.ToString
            d1 = txtupdatedon.Text
            Dim cu As String
            cu = d1.Year.ToString + "-" + d1.Month.ToString + "-" + d1.Day.ToString + " " + d1.Hour.ToString + ":" + d1.Minute.ToString

            Dim ds1 As New DataTable, sqlstring As String
            Dim da1 As New SQLiteDataAdapter


            ' Only the subtotal is recomputed here. Discount, total, due and the other amounts are
            ' written as their text boxes show them, and balance is stored as '0'.
            sqlstring = "update tblSalesInvoiceHeader set disper=@disper,othercharges=@othercharges,paidamount=@paidamount,subtotal=@subtotal,discount=@discount,total=@total,balance='0',due=@due where id=@id"
            daH.UpdateCommand = New SQLiteCommand(sqlstring, con, tra)
            daH.UpdateCommand.Parameters.AddWithValue("@disper", txtdiscountper.Text)
            daH.UpdateCommand.Parameters.AddWithValue("@othercharges", txtothercharges.Text)
            daH.UpdateCommand.Parameters.AddWithValue("@paidamount", txtpaidamount_main.Text)
            daH.UpdateCommand.Parameters.AddWithValue("@subtotal", txtsubtotal.Text)
            daH.UpdateCommand.Parameters.AddWithValue("@discount", txtdiscountamount.Text)
            daH.UpdateCommand.Parameters.AddWithValue("@total", txtgtotal.Text)
            daH.UpdateCommand.Parameters.AddWithValue("@due", txtdue.Text)
            daH.UpdateCommand.Parameters.AddWithValue("@id", txtid.Text)
            daH.UpdateCommand.ExecuteNonQuery()
            sqlstring = "update tblSalesInvoiceDetails set price=@price,amount=@amount where id=@id"
            daH.UpdateCommand = New SQLiteCommand(sqlstring, con, tra)
            ' The line's amount is set equal to its new price.
            daH.UpdateCommand.Parameters.AddWithValue("@price", txtprice.Text)
            daH.UpdateCommand.Parameters.AddWithValue("@amount", txtprice.Text)
            daH.UpdateCommand.Parameters.AddWithValue("@id", txtdid.Text)
            daH.UpdateCommand.ExecuteNonQuery()
            tra.Commit()
            ' Reloading the invoice after the commit shows the stored values.
            Call PP_Filldetails(txtid.Text)
            gbpricechange.Visible = False
        Catch ex As Exception
            tra.Rollback()
            ' Err.Description holds the message of the caught exception.
            MsgBox("Data Not Saved..," & Err.Description, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub LinkLabel9_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        GroupBox2.Visible = False
    End Sub
    Private Sub dgv2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgv2.KeyPress
        ' Enter while the selection is on the last row of the results runs the same
        ' save-and-advance as the Next button, so the last result is typed before the report is saved.
        If e.KeyChar = ChrW(Keys.Enter) AndAlso dgv2.SelectedCells(0).RowIndex + 1 = dgv2.Rows.Count Then
            btnnext_Click(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' Enter moves focus through the patient fields: title to name, father to sex, sex to age, age
    ''' to cmbdmy, cmbdmy to mobile, mobile to address, address to doctor, and doctor to product.
    ''' </summary>
    Private Sub txtfather_KeyDown(sender As Object, e As KeyEventArgs) Handles txtfather.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbsex.Focus()
        End If
    End Sub

    Private Sub cmbtitle_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbtitle.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtname.Focus()
        End If
    End Sub

    Private Sub txtmobile_KeyDown(sender As Object, e As KeyEventArgs) Handles txtmobile.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtaddress.Focus()
        End If
    End Sub

    Private Sub txtaddress_KeyDown(sender As Object, e As KeyEventArgs) Handles txtaddress.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtdoctor.Focus()
        End If
    End Sub

    Private Sub cmbsex_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbsex.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtage.Focus()
        End If
    End Sub

    Private Sub cmbdmy_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbdmy.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtmobile.Focus()
        End If
    End Sub

    Private Sub txtage_KeyDown(sender As Object, e As KeyEventArgs) Handles txtage.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbdmy.Focus()
        End If
    End Sub

    Private Sub LinkLabel10_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        ' Closes the suggestion box.
        gb3.Visible = False
    End Sub

    ''' <summary>
    ''' Works like the doctor box: Down enters lstagent at its first entry, and Enter moves to the
    ''' product box.
    ''' </summary>
    Private Sub txtagent_KeyDown(sender As Object, e As KeyEventArgs) Handles txtagent.KeyDown
        If e.KeyCode = Keys.Down And lstagent.Items.Count > 0 Then
            lstagent.Focus()
            lstagent.Items(0).Selected = True
        ElseIf e.KeyCode = Keys.Enter Then
            txtproduct.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Hides the agent list unless focus went into it.
    ''' </summary>
    Private Sub txtagent_Leave(sender As Object, e As EventArgs) Handles txtagent.Leave
        If lstagent.Focused Then
        Else
            lstagent.Visible = False
        End If
    End Sub

End Class
