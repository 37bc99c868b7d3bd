' Backs the sales invoice form's side panels: an agent lookup list, age-to-days conversion,
' payments recorded against the loaded invoice, discount and grand-total arithmetic, and links
' that open other forms. Payments are keyed to the invoice id in txtid. Each save, update or
' delete runs its statement, then Fill_dgvbilling reloads the payment grid and sums it into
' txtpaidamount_main, and only then is that sum written to tblSalesInvoiceHeader.paidamount. All
' queries go through the shared GlobalValues.con connection. The agent list's SQL also uses the
' form's daH adapter. Option Compare Text makes the = and <> string tests here ignore case.
Option Compare Text
Imports System.Drawing.Printing
Imports System.Data.SQLite
Partial Public Class frmSalesInvoiceEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds lstagent on every keystroke, listing at most 20 agents ordered by name. Each item's
    ''' text is the agid, and sub-item 1 is the upper-cased name. Typed text other than the
    ''' placeholder is used as a filter. If the filter matches no agent, the chosen agent id is
    ''' cleared.
    ''' </summary>
    Private Sub txtagent_TextChanged(sender As Object, e As EventArgs) Handles txtagent.TextChanged
        Dim sql As String
        lstagent.Items.Clear()
        Dim dt As New DataTable
        If txtagent.Text <> "" And txtagent.Text <> "--Select--" Then
            sql = "where agname LIKE @agname"
            sql = "Select agid,agname from tblagent  " & sql & "  order by agname LIMIT 20"
            daH.SelectCommand = New SQLiteCommand(sql, GlobalValues.con)
            ' The trimmed text is wrapped in % wildcards so it matches anywhere in the name.
            ' Typing "ram" sends "%ram%" and finds names such as "Sriram".
            daH.SelectCommand.Parameters.AddWithValue("@agname", "%" & (txtagent.Text).Trim & "%")
            daH.Fill(dt)
            If dt.Rows.Count > 0 Then
                With lstagent
                    For i = 0 To dt.Rows.Count - 1
                        .Items.Add(dt.Rows(i)("agid"), 0)
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt.Rows(i)("agname")))
                    Next
                End With
                lstagent.Visible = True

            Else
                txtagid.Clear()
            End If
        Else
            ' On this path sql has not been assigned yet, so it joins as an empty string. The
            ' query then lists the first 20 agents with no filter.
            sql = "Select agid,agname from tblagent  " & sql & "  order by agname LIMIT 20"
            daH.SelectCommand = New SQLiteCommand(sql, GlobalValues.con)
            daH.Fill(dt)
            If dt.Rows.Count > 0 Then
                With lstagent
                    For i = 0 To dt.Rows.Count - 1
                        .Items.Add(dt.Rows(i)("agid"), 0)
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt.Rows(i)("agname")))
                    Next
                End With
                lstagent.Visible = True

            Else
                txtagid.Clear()
            End If
        End If
    End Sub

    Private Sub lstagent_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles lstagent.KeyDown
        ' Enter picks the highlighted agent like a double click does.
        If e.KeyCode = Keys.Enter Then
            ' Sub-item 0 is the item text (the agid), and sub-item 1 is the name. SelectedItems(0)
            ' needs a selected row when Enter is pressed.
            txtagid.Text = lstagent.SelectedItems(0).SubItems(0).Text
            txtagent.Text = lstagent.FocusedItem.SubItems(1).Text
            txtproduct.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Hiding the list on leave means it only reappears when txtagent's text changes again.
    ''' </summary>
    Private Sub lstagent_Leave(sender As Object, e As EventArgs) Handles lstagent.Leave
        lstagent.Visible = False
    End Sub

    Private Sub lstagent_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstagent.MouseDoubleClick
        txtagid.Text = lstagent.SelectedItems(0).SubItems(0).Text
        txtagent.Text = lstagent.FocusedItem.SubItems(1).Text
        txtproduct.Focus()
    End Sub


    ''' <summary>
    ''' Converts txtage into days by the unit chosen in cmbdmy: index 0 multiplies by 365, index 1
    ''' by 30 and index 2 by 1. With no selection (index -1), txtagedays is left as it was. Age 2 at
    ''' index 1 gives 60. Val reads the leading number, so "2.5" at index 0 gives 912.5.
    ''' </summary>
    Sub PP_agetodays()
        If cmbdmy.SelectedIndex = 0 Then
            txtagedays.Text = Val(txtage.Text) * 365
        ElseIf cmbdmy.SelectedIndex = 1 Then
            txtagedays.Text = Val(txtage.Text) * 30
        ElseIf cmbdmy.SelectedIndex = 2 Then
            txtagedays.Text = Val(txtage.Text) * 1
        End If
    End Sub

    ''' <summary>
    ''' Recomputes both when the unit changes and when focus leaves the combo.
    ''' </summary>
    Private Sub cmbdmy_Leave(sender As Object, e As EventArgs) Handles cmbdmy.Leave, cmbdmy.SelectedIndexChanged
        PP_agetodays()
    End Sub

    Private Sub txtage_TextChanged(sender As Object, e As EventArgs) Handles txtage.TextChanged
        PP_agetodays()
    End Sub

    Private Sub txtage_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtage.KeyPress
        ' In VB, And binds tighter than Or. A key therefore passes if it is a digit, backspace
        ' (code 8), or a "." or "," while the box holds neither separator yet. This allows one
        ' decimal separator, so "12.5" can be typed but a second "." is refused.
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or Asc(e.KeyChar) = 8 Or (e.KeyChar = "." Or e.KeyChar = ",") And (sender.Text.IndexOf(".") = -1 And sender.Text.IndexOf(",") = -1))
    End Sub


    Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        gbpricechange.Visible = False
    End Sub

    ''' <summary>
    ''' An empty txttid means a new payment to insert. Otherwise the row whose rh_id is in txttid is
    ''' updated. txttid is filled by the edit column in dgvt and cleared after each save.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If txttid.Text = "" Then
            pp_tsave()
        Else
            pp_tupdate()
        End If
    End Sub

    ''' <summary>
    ''' Inserts a payment for the invoice in txtid, stamped with the user id held in
    ''' MDIParent1.Label2. The date is rewritten as "yyyy-MM-dd HH:mm" text. If txttdate cannot be
    ''' parsed, CDate throws and the Catch reports it before anything is inserted.
    ''' </summary>
    Private Sub pp_tsave()
        Dim da As New SQLiteDataAdapter
        Try
            Dim d1 As String
            d1 = CDate(txttdate.Text).ToString("yyyy-MM-dd HH:mm")
            Dim sql As String
            sql = "insert into tblreceipt (theaderid,tamount,tmode,tpaymentdate,tremarks,tuserid) values (@theaderid,@tamount,@tmode,@tpaymentdate,@tremarks,@tuserid)"
            da.InsertCommand = New SQLiteCommand(sql, GlobalValues.con)
            da.InsertCommand.Parameters.AddWithValue("@theaderid", txtid.Text)
            da.InsertCommand.Parameters.AddWithValue("@tamount", txttamount.Text)
            da.InsertCommand.Parameters.AddWithValue("@tmode", txttmode.Text)
            da.InsertCommand.Parameters.AddWithValue("@tpaymentdate", d1)
            da.InsertCommand.Parameters.AddWithValue("@tremarks", txttremark.Text)
            da.InsertCommand.Parameters.AddWithValue("@tuserid", MDIParent1.Label2.Text)
            da.InsertCommand.ExecuteNonQuery()
            ' This reload must come before the header update: it replaces txtpaidamount_main with
            ' the sum of all payments, including the one just inserted.
            Fill_dgvbilling()
            'update paidamount
            sql = "update tblSalesInvoiceHeader set paidamount=@paidamount where id=@id"
            daH.UpdateCommand = New SQLiteCommand(sql, GlobalValues.con)
            daH.UpdateCommand.Parameters.AddWithValue("@paidamount", txtpaidamount_main.Text)
            daH.UpdateCommand.Parameters.AddWithValue("@id", txtid.Text)
            daH.UpdateCommand.ExecuteNonQuery()
            MsgBox("Data Saved Successfully")
            txttid.Clear()
            ' Resets the entry fields so the panel is ready for the next payment.
            txttdate.Text = Date.Now
            txttamount.Clear()
            txttremark.Clear()
            txttmode.ResetText()
        Catch ex As Exception
            ' Any failure lands here, including one in the header update. The statements run one
            ' by one, so a payment already inserted stays stored.
            MsgBox("Data Not Saved..," & Err.Description & "", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the date, amount, remarks and mode of one payment found by rh_id. The invoice and
    ''' the recording user are kept. The paid total is then recomputed and stored the same way as
    ''' after an insert.
    ''' </summary>
    Private Sub pp_tupdate()
        Dim da As New SQLiteDataAdapter
        Try
            Dim d1 As String
            d1 = CDate(txttdate.Text).ToString("yyyy-MM-dd HH:mm")
            Dim sql As String
            sql = "update tblreceipt set tpaymentdate=@tpaymentdate,tamount=@tamount,tremarks=@tremarks,tmode=@tmode where rh_id=@rh_id"
            da.UpdateCommand = New SQLiteCommand(sql, GlobalValues.con)
            da.UpdateCommand.Parameters.AddWithValue("@tpaymentdate", d1)
            da.UpdateCommand.Parameters.AddWithValue("@tamount", txttamount.Text)
            da.UpdateCommand.Parameters.AddWithValue("@tremarks", txttremark.Text)
            da.UpdateCommand.Parameters.AddWithValue("@tmode", txttmode.Text)
            da.UpdateCommand.Parameters.AddWithValue("@rh_id", txttid.Text)
            da.UpdateCommand.ExecuteNonQuery()
            Fill_dgvbilling()
            'update paidamount
            sql = "update tblSalesInvoiceHeader set paidamount=@paidamount where id=@id"
            daH.UpdateCommand = New SQLiteCommand(sql, GlobalValues.con)
            daH.UpdateCommand.Parameters.AddWithValue("@paidamount", txtpaidamount_main.Text)
            daH.UpdateCommand.Parameters.AddWithValue("@id", txtid.Text)
            daH.UpdateCommand.ExecuteNonQuery()
            MsgBox("Data Updated Successfully", MsgBoxStyle.Information)
            txttid.Clear()
            txttdate.Text = Date.Now
            txttamount.Clear()
            txttmode.ResetText()
            txttremark.Clear()
        Catch ex As Exception
            MsgBox("Data Not Saved..," & Err.Description & "", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Needs a loaded invoice. The amount field is pre-filled with the outstanding balance so a
    ''' full payment needs no typing.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        If txtid.Text = "" Then Exit Sub
        Panel3.Show() : txttamount.Text = txtbalance.Text
    End Sub

    ''' <summary>
    ''' Lists the invoice's payments and sets txtpaidamount_main to their total. The join with
    ''' tbluser shows the user's login in place of the numeric id, and it leaves out any payment
    ''' whose user has no tbluser row. With no rows, txtpaidamount_main is left untouched.
    ''' </summary>
    Sub Fill_dgvbilling()
        ' A grid bound to a data source cannot have RowCount set, so the binding is dropped first.
        dgvt.DataSource = Nothing
        dgvt.RowCount = 0
        Dim dt As DataTable
        Dim da As SQLiteDataAdapter
        Dim sql As String
        dt = New DataTable
        da = New SQLiteDataAdapter
        sql = "select a.rh_id,a.tpaymentdate,a.tamount,a.tmode,a.tremarks,b.userid from tblreceipt a,tbluser b where a.tuserid=b.id and a.theaderid=@theaderid"
        da.SelectCommand = New SQLiteCommand(sql, GlobalValues.con)
        da.SelectCommand.Parameters.AddWithValue("@theaderid", txtid.Text)
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            For Each dr As DataRow In dt.Rows
                With dgvt
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells("tid").Value = dr.Item("rh_id")
                    .Rows(.Rows.Count - 1).Cells("tdate").Value = dr.Item("tpaymentdate")
                    .Rows(.Rows.Count - 1).Cells("tamount").Value = dr.Item("tamount")
                    .Rows(.Rows.Count - 1).Cells("tmode").Value = dr.Item("tmode")
                    .Rows(.Rows.Count - 1).Cells("tremark").Value = dr.Item("tremarks")
                    .Rows(.Rows.Count - 1).Cells("tuserid").Value = dr.Item("userid")
                End With
            Next
            'pp total amount
            Dim total As Decimal
            Dim dgr As DataGridViewRow
            For Each dgr In dgvt.Rows
                ' Val turns a blank or non-numeric amount into 0. Payments of 500 and 250.50 give
                ' 750.5.
                total = Val(total) + Val(dgr.Cells("tamount").Value)
            Next
            txtpaidamount_main.Text = total
            GlobalValues.PP_DGVAutoResize_Global(dgvt)
        End If
    End Sub

    Private Sub LinkLabel11_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
        Panel3.Visible = False
    End Sub
    ''' <summary>
    ''' Column 0 loads the row for editing and column 1 deletes it, each behind an "admin" check on
    ''' a different MDIParent1 label. Header clicks (row -1) are ignored. The data sits at fixed
    ''' positions 2 to 6, so the two action columns must stay first. String.Contains is ordinal, so
    ''' the check is case-sensitive despite Option Compare Text.
    ''' </summary>
    Private Sub dgvt_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvt.CellClick
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 0 Then
            If MDIParent1.Label3.Text.Contains("admin") Then
                ' Filling txttid switches Button8 from inserting to updating.
                txttid.Text = dgvt.Rows(e.RowIndex).Cells(2).Value
                txttdate.Text = dgvt.Rows(e.RowIndex).Cells(3).Value
                txttamount.Text = dgvt.Rows(e.RowIndex).Cells(4).Value
                txttmode.Text = dgvt.Rows(e.RowIndex).Cells(5).Value
                txttremark.Text = dgvt.Rows(e.RowIndex).Cells(6).Value
            Else
                MsgBox("Permission Not Available.", MsgBoxStyle.Critical)
            End If
        ElseIf e.ColumnIndex = 1 Then
            If MDIParent1.Label4.Text.Contains("admin") Then
                Dim a1 As String
                ' Only Yes deletes.
                a1 = MsgBox("Do You Want To Delete Data Permanently ?", MsgBoxStyle.YesNo)
                If a1 = vbYes Then
                    PP_Delete(dgvt.Rows(e.RowIndex).Cells(2).Value)
                End If
            Else
                MsgBox("Permission Not Available.", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes one payment by rh_id, then recomputes the paid total and stores it on the invoice
    ''' header. The success message appears before the header update runs.
    ''' </summary>
    Private Sub PP_Delete(ByVal id As String)
        Dim da As New SQLiteDataAdapter
        Try
            Dim sql As String
            sql = "delete from tblreceipt where rh_id=@rh_id"
            da.DeleteCommand = New SQLiteCommand(sql, GlobalValues.con)
            da.DeleteCommand.Parameters.AddWithValue("@rh_id", id)
            da.DeleteCommand.ExecuteNonQuery()
            MsgBox("Data Deleted Successfully")
            ' The reload sums the receipts left; with none left the paid total is 0.
            txtpaidamount_main.Text = 0
            Fill_dgvbilling()
            ' Runs after the reload, so the stored paidamount is the sum of the payments still
            ' left.
            sql = "update tblSalesInvoiceHeader set paidamount=@paidamount where id=@id"
            daH.UpdateCommand = New SQLiteCommand(sql, GlobalValues.con)
            daH.UpdateCommand.Parameters.AddWithValue("@paidamount", txtpaidamount_main.Text)
            daH.UpdateCommand.Parameters.AddWithValue("@id", txtid.Text)
            daH.UpdateCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Data Not Deleted !")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the payment fields. The empty txttid returns Button8 to inserting.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        txttid.Clear()
        txttdate.Text = Date.Now
        txttamount.Clear()
        txttmode.ResetText()
        txttremark.Clear()
    End Sub

    ''' <summary>
    ''' True only when this exact form instance is among the application's open forms.
    ''' </summary>
    Public Function IsFormOpen(ByVal frm As Form) As Boolean
        If Application.OpenForms.OfType(Of Form)().Contains(frm) Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        frmProductMaster.Show()
    End Sub

    Private Sub txtdisper_Leave(sender As Object, e As EventArgs) Handles txtdisper.Leave
        ' Turns a percentage into an amount. A subtotal of 2000 at 5 gives 100, and the grand
        ' total becomes 1900.
        txtdiscountamount.Text = Val(txtsubtotal.Text) / 100 * Val(txtdisper.Text)
        cal_gtotal()
    End Sub

    Private Sub txtdiscountamount_Leave(sender As Object, e As EventArgs) Handles txtdiscountamount.Leave
        Dim percent As Double
        ' Works the other way: 150 of 2000 gives "7.50". Val returns Double, so a zero subtotal
        ' divides without raising an exception.
        percent = Val(txtdiscountamount.Text) * 100 / Val(txtsubtotal.Text)
        txtdisper.Text = percent.ToString("n2")
        cal_gtotal()
    End Sub

    Private Sub cal_gtotal()
        ' Both discount fields call this after updating the other one, so the grand total follows
        ' whichever was edited last.
        txtgtotal.Text = Val(txtsubtotal.Text) - Val(txtdiscountamount.Text)
    End Sub

    Private Sub LinkLabel12_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
        frmProductEntry.Show()
        ' Opens the product entry form and loads the product whose id is in txtproid.
        frmProductEntry.PP_Filldetails_TEST(txtproid.Text)
    End Sub

    ''' <summary>
    ''' Looks up the suggestion for the clicked row's product (cell 2) and code (cell 0). The
    ''' suggestion name goes into dgv2's current row at cell 4 and the abnormal flag at cell 0, and
    ''' gb3 is shown only on a match. Any exception, such as a header click giving row -1, ends the
    ''' handler without a message.
    ''' </summary>
    Private Sub dgv3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv3.CellClick
        Try
            Dim dt As DataTable
            Dim da As SQLiteDataAdapter
            Dim sql As String
            dt = New DataTable
            da = New SQLiteDataAdapter
            sql = "SELECT suname,abnormal FROM tblsuggestions where proid=@proid and susc=@susc"
            da.SelectCommand = New SQLiteCommand(sql, GlobalValues.con)
            da.SelectCommand.Parameters.AddWithValue("@proid", dgv3.Rows(e.RowIndex).Cells(2).Value.ToString)
            da.SelectCommand.Parameters.AddWithValue("@susc", dgv3.Rows(e.RowIndex).Cells(0).Value.ToString)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                dgv2.CurrentRow.Cells(4).Value = dt.Rows(0).Item("suname").ToString
                dgv2.CurrentRow.Cells(0).Value = dt.Rows(0).Item("abnormal").ToString
                dt.Clear()
                gb3.Visible = True
            Else
                gb3.Visible = False
            End If
            'showing suggestion for selected parameter
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Uses only the first row of dgv. If a report header already exists for the billing id in
    ''' column 4, that report is loaded. Otherwise, when column 3 is nonzero, details are filled
    ''' from the test and a report number is assigned.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim dt As New DataTable
        Dim sql As String
        sql = "select billingid from tblreportheader where billingid=@billingid "
        daH.SelectCommand = New SQLiteCommand(sql, GlobalValues.con)
        daH.SelectCommand.Parameters.AddWithValue("@billingid", Convert.ToString(dgv(4, 0).Value))
        daH.Fill(dt)
        If dt.Rows.Count <> 0 Then
            PP_Filldetails_report(dgv(4, 0).Value)
        Else
            If dgv(3, 0).Value <> 0 Then
                PP_Filldetails_test(dgv(3, 0).Value, dgv(4, 0).Value)
                PP_Repno()
            End If
        End If
    End Sub

    Private Sub txtremarks_TextChanged(sender As Object, e As EventArgs) Handles txtremarks.TextChanged

    End Sub

    Private Sub lstpatient_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstpatient.SelectedIndexChanged

    End Sub

    Private Sub txtdocid_TextChanged(sender As Object, e As EventArgs) Handles txtdocid.TextChanged
        ' The add-doctor link shows only while no doctor id is chosen.
        If txtdocid.Text = "" Then
            LinkLabel13.Visible = True
        Else
            LinkLabel13.Visible = False
        End If
    End Sub

    Private Sub LinkLabel13_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel13.LinkClicked
        ' Opens the short doctor form with the typed name already filled in.
        docmastershort.Show()
        docmastershort.txtname.Text = txtdoctor.Text
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Builds a comma list of the did values of rows whose slt cell is nonzero. Each id is put in
    ''' front, and the list ends with "0". Selected rows with ids 12 then 15 give "15,12,0"; with
    ''' none selected it is just "0".
    ''' </summary>
    Private Sub btnreprint_Click(sender As Object, e As EventArgs) Handles btnreprint.Click
        GlobalValues.check_validity(txtdate.Text)
        Dim bil As String = "0"
        For i As Integer = 0 To dgv.RowCount - 1
            If Not dgv.Rows(i).Cells("slt").Value = 0 Then
                bil = dgv.Rows(i).Cells("did").Value & "," & bil
            End If
        Next
        ' A closed default instance is created anew on its next use, so the print form opens fresh
        ' with these ids.
        If IsFormOpen(Print) Then Print.Close()
        Print.txtbillingid.Text = bil
        Print.txtactivereport.Text = "cbc_dc"
        Print.Show()
    End Sub

    Private Sub Panel4_Paint(sender As Object, e As PaintEventArgs) Handles Panel4.Paint

    End Sub


    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs)

    End Sub


End Class
