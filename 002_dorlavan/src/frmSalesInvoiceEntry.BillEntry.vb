' Handles a sales invoice entry screen where tests are picked and added one at a time to a grid,
' with the totals kept in linked text boxes. Loading sets the form's mode from MDIParent1's label
' texts and the agent setting, fills the package combo, then resets every field through
' PP_Clearall, which also proposes the next invoice number. Each successful add appends a grid
' row, recomputes the subtotal from all rows and then calls PP_SaveHeader_And_Details. Changing
' the subtotal raises its TextChanged handler, which rewrites the grand total, whose handler in
' turn rewrites the balance. Option Compare Text makes the = string comparisons below
' case-insensitive.
Option Compare Text
Imports System.Data.SQLite
Partial Public Class frmSalesInvoiceEntry
    Inherits System.Windows.Forms.Form

    Private Sub frmSalesInvoiceEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.MdiParent = MDIParent1
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ' The label text acts as a mode flag: "-entry-modify" unlocks the price box and reveals
        ' the first column of both grids.
        If MDIParent1.Label1.Text.Contains("-entry-modify") Then
            txtprice.ReadOnly = False
            dgvt.Columns(0).Visible = True
            dgv.Columns(0).Visible = True
        End If

        If MDIParent1.Label1.Text.Contains("-reporting") Then
            dgv.Columns(1).Visible = True
        End If
        ' Only when Label4 contains "DELETE" does the second dgvt column appear.
        If MDIParent1.Label4.Text.Contains("DELETE") Then
            dgvt.Columns(1).Visible = True

        End If

        txtmethod.CharacterCasing = CharacterCasing.Normal
        PP_FillCombo(cmbpackage, "select packid, packname from tblpackage", "packname", "packid")
        ' PP_Clearall ends by calling PP_Billno, so the invoice number is filled as soon as the
        ' form opens.
        PP_Clearall()


        ' The agent box and its label stay hidden unless the setting is exactly 1.
        If My.Settings.agentfeature = 1 Then
            txtagent.Visible = True
            lblagent.Visible = True
        End If

    End Sub
    Private Sub PP_Billno()
        ' Under Option Compare Text any casing of "auto" matches; for any other value txtinvno is
        ' left as it is and stays editable.
        If My.Settings.invno = "auto" Then
            txtinvno.ReadOnly = True
            Dim dtbl As New DataTable
            Dim query As String
            ' Takes the header with the highest id, not the highest invno. Val reads only the
            ' leading digits, so "57" gives 58, "12A" gives 13, and a non-numeric value gives 0 +
            ' 1 = 1.
            query = "select invno from tblSalesInvoiceHeader order by id desc LIMIT 1"
            daH.SelectCommand = New SQLiteCommand(query, con)
            daH.Fill(dtbl)
            If dtbl.Rows.Count <> 0 Then
                txtinvno.Text = Val(dtbl.Rows(0).Item(0).ToString) + 1
            Else
                txtinvno.Text = 1
            End If
        End If
    End Sub

    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        Try
            PP_add()
            txtproduct.Focus()
        Catch ex As Exception
            ' PP_add can also fail inside the date conversion or the save, and in that case focus
            ' is not moved back to the product box.
            MsgBox("Data Not Saved. " & ex.Message & "", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub PP_add()
        Dim tot_amt As Decimal

        If con.State = ConnectionState.Closed Then PP_Create_Connection()

        ' CDate throws on date text it cannot parse, and that exception ends the add before
        ' anything is validated.
        check_validity(CDate(txtdate.Text))
        ' Slashes in the name become hyphens before validation, so "A/B" is stored as "A-B".
        txtname.Text = txtname.Text.Replace("/", "-")
        txtname.Text = txtname.Text.Replace("\", "-")
        If PP_Validation() = False Then
            Exit Sub
        End If

        ' PP_Clearall clears txtdocid but sets txtagid to "0", so a doctor must be picked from the
        ' list while the associate check passes by default.
        If txtdocid.Text = "" Then
            MsgBox("Please select Ref. doctor from list. if you want to add new doctor click (Add New Doctor) button." & Environment.NewLine & "कृपया सूची से रेफ डॉक्टर का चयन करें। यदि आप नया डॉक्टर जोड़ना चाहते हैं तो (Add New Doctor) बटन पर क्लिक करें।", , "Update")
            Exit Sub
        End If
        If txtagid.Text = "" Then
            MsgBox("Please select Associate from list. if you want to add new Associate click (Master > Associate) Menu." & Environment.NewLine & "कृपया सूची से एसोसिएट का चयन करें। यदि आप नया एसोसिएट जोड़ना चाहते हैं तो (Master > Associate) मेनू पर क्लिक करें।", , "Update")
            Exit Sub
        End If

        If txtproductid.Text = "" Then
            MsgBox("Please select test from list." & Environment.NewLine & "कृपया सूची से Test का चयन करें।", , "Update")
            Exit Sub
        End If

        For Each row As DataGridViewRow In dgv.Rows
            ' Duplicate test IDs are refused by comparing against every existing row before
            ' anything is appended.
            If txtproductid.Text = row.Cells("productID").Value Then 'data exist
                MsgBox("Test Already Exists..")
                Exit Sub

            End If
        Next


        With dgv
            'code to append new row

            .Rows.Add()
            ' Rows.Count - 1 addresses the row just added, and each cell is filled by column name.
            .Rows(.Rows.Count - 1).Cells("productID").Value = txtproductid.Text
            .Rows(.Rows.Count - 1).Cells("productname").Value = txtproduct.Text
            .Rows(.Rows.Count - 1).Cells("type").Value = txtdesc.Text
            .Rows(.Rows.Count - 1).Cells("unit").Value = txtunit.Text
            .Rows(.Rows.Count - 1).Cells("price").Value = txtprice.Text


        End With

        PP_DGVAutoResize_Global(dgv)

        ' The subtotal is rebuilt from every row rather than incremented: prices 200 and 350 give
        ' 550. Assigning it fires the chain that updates the grand total and the balance.
        For Each row As DataGridViewRow In dgv.Rows
            tot_amt = Val(tot_amt) + Val(row.Cells("price").Value)
        Next
        txtsubtotal.Text = tot_amt
        ' The pick fields are cleared so the next test must be chosen again, which also makes the
        ' empty txtproductid check catch a repeated click.
        txtproductid.Clear()
        txtproduct.Clear()
        txtunit.Clear()
        txtdesc.Clear()
        txtprice.Clear()

        ' Saving runs after every added row, so each add writes the header and details again.
        PP_SaveHeader_And_Details()


    End Sub

    Private Sub chktotaldiscount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chktotaldiscount.CheckedChanged
        If chktotaldiscount.Checked = True Then
            txtdiscountper.Visible = True
        Else
            txtdiscountper.Visible = False
            ' Unchecking also resets the percentage to "0", so a hidden value cannot linger.
            txtdiscountper.Text = "0"
        End If

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtgtotal.Text = Val(txtsubtotal.Text) - Val(txtdiscountamount.Text)
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()

    End Sub

    Private Sub txtsubtotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsubtotal.TextChanged
        ' Grand total is subtotal minus discount amount, for example 550 - 50 = 500.
        txtgtotal.Text = Val(txtsubtotal.Text) - Val(txtdiscountamount.Text)
    End Sub

    Private Sub txtdiscountamount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdiscountamount.TextChanged
        txtgtotal.Text = Val(txtsubtotal.Text) - Val(txtdiscountamount.Text)
    End Sub

    Private Sub txtpaidamount_main_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpaidamount_main.TextChanged
        ' Balance is grand total minus paid, for example 500 - 200 = 300; Val turns empty text
        ' into 0.
        txtbalance.Text = Val(txtgtotal.Text) - Val(txtpaidamount_main.Text)
    End Sub




    Private Sub txtgtotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtgtotal.TextChanged
        txtbalance.Text = Val(txtgtotal.Text) - Val(txtpaidamount_main.Text)
    End Sub



    Private Sub txtmobile_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtmobile.KeyPress
        ' Allows digits, backspace (code 8) and a single "." or "," only while the text holds
        ' neither, so "12.5" refuses any further separator. Text is read late-bound from sender.
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or Asc(e.KeyChar) = 8 Or ((e.KeyChar = "." Or e.KeyChar = ",") And (sender.Text.IndexOf(".") = -1 And sender.Text.IndexOf(",") = -1)))
    End Sub

    Private Sub txtqty_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or Asc(e.KeyChar) = 8 Or ((e.KeyChar = "." Or e.KeyChar = ",") And (sender.Text.IndexOf(".") = -1 And sender.Text.IndexOf(",") = -1)))
    End Sub

    Private Sub txtprice_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtprice.KeyPress
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or Asc(e.KeyChar) = 8 Or ((e.KeyChar = "." Or e.KeyChar = ",") And (sender.Text.IndexOf(".") = -1 And sender.Text.IndexOf(",") = -1)))
    End Sub

    Private Sub txtdiscountper_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtdiscountper.KeyPress
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or Asc(e.KeyChar) = 8 Or ((e.KeyChar = "." Or e.KeyChar = ",") And (sender.Text.IndexOf(".") = -1 And sender.Text.IndexOf(",") = -1)))
    End Sub

    Private Sub txtpaidamount_main_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtpaidamount_main.KeyPress
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or Asc(e.KeyChar) = 8 Or ((e.KeyChar = "." Or e.KeyChar = ",") And (sender.Text.IndexOf(".") = -1 And sender.Text.IndexOf(",") = -1)))
    End Sub


    Private Sub txtname_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtname.Leave
        ' The suggestion list stays open when focus has moved into it, so a mouse pick there still
        ' works.
        If lstpatient.Focused Then Exit Sub
        lstpatient.Visible = False
    End Sub

    Private Sub PP_Clearall()

        PP_ClearAllField(Me)
        txtclientid.Clear()

        txtid.Clear()
        txtname.Clear()

        txtfather.Clear()
        txtmobile.Clear()
        txtaddress.Clear()
        ' Setting RowCount to 0 empties the grids without touching their columns.
        dgv.RowCount = 0
        dgv4.RowCount = 0
        dgv2.RowCount = 0
        cmbsex.Refresh()
        txtage.Clear()
        txtdiscountper.Visible = False
        txtremarks.Clear()
        txtproduct.Clear()
        txtproductid.Clear()
        txtdesc.Clear()


        txtprice.Clear()

        chktotaldiscount.Checked = False
        ' Both dates restart at the current date and time.
        txtdate.Text = DateTime.Now
        txtddate.Text = DateTime.Now
        GroupBox2.Visible = False
        txtsubtotal.Text = "0"
        txtdiscountamount.Text = "0"


        txtothercharges.Text = "0"

        txtgtotal.Text = "0"
        ' The invoice number is proposed only after the other fields have been reset.
        PP_Billno()
        txtdue.Text = "0"
        txtpaidamount_main.Text = "0"
        cmbmode.Text = "Cash"
        cmbtitle.Focus()
        btnsave.Text = "Save"
        cmbsex.SelectedIndex = 0

        cmbdmy.SelectedIndex = 0

        cmbtitle.SelectedIndex = 0
        ' These defaults satisfy the associate check in PP_add without any pick from the list.
        txtagid.Text = "0"
        txtagent.Text = "-"

        txtdocid.Clear()
        txtdoctor.Clear()
        Panel2.Enabled = True
        lstpatient.Visible = False
        lstdoctor.Visible = False
        lstagent.Visible = False

    End Sub

End Class
