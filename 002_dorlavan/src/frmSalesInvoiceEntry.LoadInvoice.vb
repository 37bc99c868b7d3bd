' Loads a saved sales invoice into the entry form and keeps the test grid's subtotal in step with
' edits. PP_Filldetails runs whenever txtid changes. It reads the invoice header, client, doctor,
' agent and every detail line in one joined query, then fills the text boxes and both grids.
' PP_Filldetails_addtest refreshes only the billing part. The grid handlers recompute txtsubtotal
' from the price column. The test search lists tests, and pressing Enter looks one up by hsn and
' adds it through btnadd_Click. Option Compare Text makes the = comparisons on reporting
' case-insensitive.
Option Compare Text
Imports System.Data.SQLite
Partial Public Class frmSalesInvoiceEntry
    Inherits System.Windows.Forms.Form

    Public Sub PP_Filldetails(ByVal id As String)

        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter
        Dim selectcommand As String
        ' The where clause acts as an inner join, returning one row per detail line with the
        ' header columns repeated. An invoice with no detail lines, or whose client, doctor
        ' (refby) or agent (hosgroup) is missing from its table, returns no rows, so the form is
        ' left unchanged.
        selectcommand = "select a.invno,a.clientid,a.edate,a.ddate,a.disper,a.othercharges, a.paidamount,a.paymenttype,a.remarks,a.subtotal,a.discount,a.total,a.balance,a.status,a.due,b.id,b.headerid,b.productid,b.productname,b.qty, b.unit, b.price,b.amount,c.upid,c.clientid,c.clientname,c.adress,c.mobile,c.age,c.sex,c.dmy,a.updatedate,e.docname,e.docid,b.description,b.reporting,f.agid,f.agname from tblsalesinvoiceheader a,tblsalesinvoicedetails b, tblclient c,tbldoctor e,tblagent f where e.docid=a.refby and a.clientid=c.clientid and a.id=b.headerid and f.agid=a.hosgroup and a.id=@id"
        da.SelectCommand = New SQLiteCommand(selectcommand, GlobalValues.con)
        da.SelectCommand.Parameters.AddWithValue("@id", id)
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            ' Header, client, doctor and agent fields are read from row 0 because every row
            ' carries the same header values.
            txtid.Text = dt.Rows(0)("headerid").ToString
            txtinvno.Text = dt.Rows(0)("invno").ToString
            txtdate.Text = dt.Rows(0)("edate").ToString
            txtddate.Text = dt.Rows(0)("ddate").ToString
            txtclientid.Text = dt.Rows(0)("clientid").ToString
            txtupid.Text = dt.Rows(0)("upid").ToString
            txtname.Text = dt.Rows(0)("clientname").ToString
            txtaddress.Text = dt.Rows(0)("adress").ToString
            txtmobile.Text = dt.Rows(0)("mobile").ToString
            cmbsex.Text = dt.Rows(0)("sex").ToString
            txtage.Text = dt.Rows(0)("age").ToString
            cmbdmy.Text = dt.Rows(0)("dmy").ToString
            txtremarks.Text = dt.Rows(0)("remarks").ToString
            txtdiscountamount.Text = dt.Rows(0)("discount").ToString
            txtpaidamount_main.Text = dt.Rows(0)("paidamount").ToString
            cmbmode.Text = dt.Rows(0)("paymenttype").ToString
            txtothercharges.Text = dt.Rows(0)("othercharges").ToString
            txtsubtotal.Text = dt.Rows(0)("subtotal").ToString
            txtgtotal.Text = dt.Rows(0)("total").ToString
            ' The percentage comes from the stored amounts. For example, a discount of 50 on a
            ' subtotal of 400 gives 50 * 100 / 400 = 12.5, shown as "12.50". Val turns text that
            ' is empty or not numeric into 0, and a subtotal of 0 makes this Double division yield
            ' NaN or Infinity rather than raise an error.
            Dim dis As Double = (Val(txtdiscountamount.Text) * 100 / Val(txtsubtotal.Text))
            txtdisper.Text = dis.ToString("n2")
            ' cal_gtotal runs while txtsubtotal still holds the stored subtotal, before it is
            ' replaced by the sum of the grid prices below.
            cal_gtotal()
            txtdocid.Text = dt.Rows(0)("docid").ToString
            txtdoctor.Text = dt.Rows(0)("docname").ToString
            txtagid.Text = dt.Rows(0)("agid").ToString
            txtagent.Text = dt.Rows(0)("agname").ToString
            txtupdatedon.Text = dt.Rows(0)("updatedate").ToString
            chktotaldiscount.Checked = True
            ' String.Contains compares ordinally, so this match is case-sensitive even under
            ' Option Compare Text.
            If MDIParent1.Label1.Text.Contains("-entry-modify") Then
                Panel2.Enabled = True
            Else
                Panel2.Enabled = False
            End If
            lstpatient.Visible = False
            lstdoctor.Visible = False
            lstagent.Visible = False
            ' Clearing the rows raises dgv_RowsRemoved, which rewrites txtsubtotal from the rows
            ' still present. The final total below corrects that value.
            dgv.RowCount = 0
            dgv4.RowCount = 0
            For Each dr As DataRow In dt.Rows
                With dgv
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells("productid").Value = dr("productid")
                    .Rows(.Rows.Count - 1).Cells("productname").Value = dr("productname")
                    .Rows(.Rows.Count - 1).Cells("type").Value = dr("description")
                    .Rows(.Rows.Count - 1).Cells("price").Value = dr("price")
                    .Rows(.Rows.Count - 1).Cells("unit").Value = dr("unit")
                    .Rows(.Rows.Count - 1).Cells("did").Value = dr("id")
                    .Rows(.Rows.Count - 1).Cells("reporting").Value = dr("reporting")
                    ' Under Option Compare Text, "pending" or "PENDING" also matches. A reporting
                    ' value other than Pending or Done keeps the default cell style.
                    If dr("reporting") = "Pending" Then
                        .Rows(.Rows.Count - 1).Cells("productname").Style.ForeColor = Color.Maroon
                        .Rows(.Rows.Count - 1).Cells("price").Style.ForeColor = Color.Maroon
                        .Rows(.Rows.Count - 1).Cells("productname").Style.BackColor = Color.MistyRose
                        .Rows(.Rows.Count - 1).Cells("price").Style.BackColor = Color.MistyRose
                    End If
                    If dr("reporting") = "Done" Then
                        .Rows(.Rows.Count - 1).Cells("productname").Style.ForeColor = Color.DarkGreen
                        .Rows(.Rows.Count - 1).Cells("price").Style.ForeColor = Color.DarkGreen
                        .Rows(.Rows.Count - 1).Cells("productname").Style.BackColor = Color.PaleTurquoise
                        .Rows(.Rows.Count - 1).Cells("price").Style.BackColor = Color.PaleTurquoise
                    End If
                End With
                With dgv4
                    .Rows.Add()
                    ' dgv4 gets the same lines under its own column names but without the status
                    ' colouring.
                    .Rows(.Rows.Count - 1).Cells("productid1").Value = dr("productid")
                    .Rows(.Rows.Count - 1).Cells("productname1").Value = dr("productname")
                    .Rows(.Rows.Count - 1).Cells("description1").Value = dr("description")
                    .Rows(.Rows.Count - 1).Cells("price1").Value = dr("price")
                    .Rows(.Rows.Count - 1).Cells("unit1").Value = dr("unit")
                    .Rows(.Rows.Count - 1).Cells("did1").Value = dr("id")
                    .Rows(.Rows.Count - 1).Cells("reporting1").Value = dr("reporting")
                End With
            Next
            GlobalValues.PP_DGVAutoResize_Global(dgv)
            GlobalValues.PP_DGVAutoResize_Global(dgv4)
            ' The rows have already been copied into the grids, so the table is no longer needed.
            dt.Clear()
            Fill_dgvbilling()
            Dim total As Decimal
            btnsave.Text = "Update"
            ' Each price cell goes through Val, so a blank cell counts as 0. For example, prices
            ' 150, 200 and a blank give a subtotal of 350, which replaces the stored subtotal
            ' loaded earlier.
            For Each drr As DataGridViewRow In dgv.Rows
                total = total + Val(drr.Cells!price.Value)
            Next
            txtsubtotal.Text = total
        End If

    End Sub
    ''' <summary>
    ''' Reloads only the billing fields and test lines. Invoice number, dates and patient details
    ''' are left as they are. dgv4 is not refilled, and the discount percentage and cal_gtotal are
    ''' not recomputed.
    ''' </summary>
    Public Sub PP_Filldetails_addtest(ByVal id As String)

        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter
        Dim selectcommand As String
        ' This is the same query without c.upid, so txtupid keeps its current value.
        selectcommand = "select a.invno,a.clientid,a.edate,a.ddate,a.disper,a.othercharges, a.paidamount,a.paymenttype,a.remarks,a.subtotal,a.discount,a.total,a.balance,a.status,a.due,b.id,b.headerid,b.productid,b.productname,b.qty, b.unit, b.price,b.amount,c.clientid,c.clientname,c.adress,c.mobile,c.age,c.sex,c.dmy,a.updatedate,e.docname,e.docid,b.description,b.reporting,f.agid,f.agname from tblsalesinvoiceheader a,tblsalesinvoicedetails b, tblclient c,tbldoctor e,tblagent f where e.docid=a.refby and a.clientid=c.clientid and a.id=b.headerid and f.agid=a.hosgroup and a.id=@id"
        da.SelectCommand = New SQLiteCommand(selectcommand, GlobalValues.con)
        da.SelectCommand.Parameters.AddWithValue("@id", id)
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            ' If headerid differs from the current text, this assignment raises txtid_TextChanged,
            ' which runs the full PP_Filldetails before the rest of this method continues.
            txtid.Text = dt.Rows(0)("headerid").ToString
            txtclientid.Text = dt.Rows(0)("clientid").ToString
            txtremarks.Text = dt.Rows(0)("remarks").ToString
            txtdiscountamount.Text = dt.Rows(0)("discount").ToString
            txtpaidamount_main.Text = dt.Rows(0)("paidamount").ToString
            cmbmode.Text = dt.Rows(0)("paymenttype").ToString
            txtothercharges.Text = dt.Rows(0)("othercharges").ToString
            txtsubtotal.Text = dt.Rows(0)("subtotal").ToString
            txtgtotal.Text = dt.Rows(0)("total").ToString
            txtdocid.Text = dt.Rows(0)("docid").ToString
            txtdoctor.Text = dt.Rows(0)("docname").ToString
            txtagid.Text = dt.Rows(0)("agid").ToString
            txtagent.Text = dt.Rows(0)("agname").ToString
            txtupdatedon.Text = dt.Rows(0)("updatedate").ToString
            chktotaldiscount.Checked = True
            lstpatient.Visible = False
            lstdoctor.Visible = False
            lstagent.Visible = False
            ' Only dgv is cleared and refilled. Its RowsRemoved handler runs here as well, and the
            ' loop after the fill sets the final subtotal.
            dgv.RowCount = 0
            For Each dr As DataRow In dt.Rows
                With dgv
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells("productid").Value = dr("productid")
                    .Rows(.Rows.Count - 1).Cells("productname").Value = dr("productname")
                    .Rows(.Rows.Count - 1).Cells("type").Value = dr("description")
                    .Rows(.Rows.Count - 1).Cells("price").Value = dr("price")
                    .Rows(.Rows.Count - 1).Cells("unit").Value = dr("unit")
                    .Rows(.Rows.Count - 1).Cells("did").Value = dr("id")
                    .Rows(.Rows.Count - 1).Cells("reporting").Value = dr("reporting")
                    If dr("reporting") = "Pending" Then
                        .Rows(.Rows.Count - 1).Cells("productname").Style.ForeColor = Color.Maroon
                        .Rows(.Rows.Count - 1).Cells("price").Style.ForeColor = Color.Maroon
                        .Rows(.Rows.Count - 1).Cells("productname").Style.BackColor = Color.MistyRose
                        .Rows(.Rows.Count - 1).Cells("price").Style.BackColor = Color.MistyRose
                    End If
                    If dr("reporting") = "Done" Then
                        .Rows(.Rows.Count - 1).Cells("productname").Style.ForeColor = Color.DarkGreen
                        .Rows(.Rows.Count - 1).Cells("price").Style.ForeColor = Color.DarkGreen
                        .Rows(.Rows.Count - 1).Cells("productname").Style.BackColor = Color.PaleTurquoise
                        .Rows(.Rows.Count - 1).Cells("price").Style.BackColor = Color.PaleTurquoise
                    End If
                End With

            Next
            GlobalValues.PP_DGVAutoResize_Global(dgv)
            dt.Clear()
            Dim total As Decimal
            btnsave.Text = "Update"
            For Each drr As DataGridViewRow In dgv.Rows
                total = total + Val(drr.Cells!price.Value)
            Next
            txtsubtotal.Text = total
        End If

    End Sub
    ''' <summary>
    ''' Checks name, age, invoice number and doctor in that order and stops at the first one that
    ''' fails, so only that control is coloured and focused.
    ''' </summary>
    Private Function PP_Validation() As Boolean
        Dim blankcheck As Boolean
        blankcheck = PP_ctrlvalid(txtname, "NB")

        If blankcheck = False Then
            MsgBox("Chould Not Save ,Pls Check The Colored Values", MsgBoxStyle.Critical)
            ' Exit Function leaves the Boolean result at its default of False, which tells the
            ' caller not to save.
            Exit Function
        End If
        blankcheck = PP_ctrlvalid(txtage, "NB")

        If blankcheck = False Then
            MsgBox("Chould Not Save ,Pls Check The Colored Values", MsgBoxStyle.Critical)
            Exit Function
        End If
        blankcheck = PP_ctrlvalid(txtinvno, "NB")

        If blankcheck = False Then
            MsgBox("Chould Not Save ,Pls Check The Colored Values", MsgBoxStyle.Critical)
            Exit Function
        End If
        blankcheck = PP_ctrlvalid(txtdoctor, "NB")

        If blankcheck = False Then
            MsgBox("Chould Not Save ,Pls Check The Colored Values", MsgBoxStyle.Critical)
            Exit Function
        End If

        blankcheck = True
        Return blankcheck
    End Function

    Private Function PP_ctrlvalid(ByVal ctrl As Control, ByVal valtype As String) As Boolean
        Dim blankcheck As Boolean
        ' The "NB" rule passed by PP_Validation is applied by GF_Validate_Values.
        blankcheck = GlobalValues.GF_Validate_Values(ctrl.Text, valtype)

        If blankcheck = False Then
            ' Pink marks the failing control. A later passing check resets it to white, so the
            ' colour always shows the latest result.
            ctrl.BackColor = Color.LightPink
            ctrl.Focus()
        Else
            ctrl.BackColor = Color.White
        End If
        Return blankcheck
    End Function

    Private Sub txtid_TextChanged(sender As Object, e As EventArgs) Handles txtid.TextChanged
        ' Any change to txtid reloads the whole form, including changes made by code. When
        ' PP_Filldetails writes the same headerid back into txtid, the text does not change, so
        ' this handler does not run again.
        PP_Filldetails(txtid.Text)
    End Sub

    Private Sub dgv_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellEndEdit
        ' The same price sum is used after an edit, a removal and a user-added row, so txtsubtotal
        ' always matches the grid as it stands.
        Dim total As Decimal
        For Each drr As DataGridViewRow In dgv.Rows
            total = total + Val(drr.Cells!price.Value)
        Next
        txtsubtotal.Text = total
    End Sub

    Private Sub dgv_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgv.RowsRemoved
        Dim total As Decimal
        For Each drr As DataGridViewRow In dgv.Rows
            total = total + Val(drr.Cells!price.Value)
        Next
        txtsubtotal.Text = total
    End Sub

    Private Sub dgv_UserAddedRow(sender As Object, e As DataGridViewRowEventArgs) Handles dgv.UserAddedRow
        Dim total As Decimal
        For Each drr As DataGridViewRow In dgv.Rows
            total = total + Val(drr.Cells!price.Value)
        Next
        txtsubtotal.Text = total
    End Sub

    Private Sub txtproduct_Enter(sender As Object, e As EventArgs) Handles txtproduct.Enter
        ' Shows the search panel and refills the test list each time the field gains focus.
        GroupBox2.Visible = True
        PP_FillTestName_Search()
    End Sub
    ''' <summary>
    ''' Lists the first 20 rows of tbltestheader with no ordering and no filter on the typed text.
    ''' The results always appear in lsttest.
    ''' </summary>
    Private Sub PP_FillTestName_Search()
        lsttest.Visible = True
        lsttest.Items.Clear()
        Dim dt As New DataTable
        Dim strSQL As String
        strSQL = "select testid,productname,price,hsn from tbltestheader limit 20"
        dt = GlobalValues.GetDataTable(strSQL, dt)
        If dt.Rows.Count > 0 Then
            With lsttest
                For count As Integer = 0 To dt.Rows.Count - 1
                    ' Each item shows the testid with image index 0, followed by the upper-cased
                    ' product name and price as subitems. UCase also turns the price into text.
                    .Items.Add(dt.Rows(count)("testid"), 0)
                    .Items(.Items.Count - 1).SubItems.Add(UCase(dt.Rows(count)("productname")))
                    .Items(.Items.Count - 1).SubItems.Add(UCase(dt.Rows(count)("price")))
                Next
            End With
        End If
    End Sub
    Private Sub txtproduct_KeyDown(sender As Object, e As KeyEventArgs) Handles txtproduct.KeyDown
        ' The Down arrow moves focus into the list and selects its first item, so the user can
        ' pick a test with the keyboard.
        If e.KeyCode = Keys.Down And lsttest.Items.Count > 0 Then
            lsttest.Focus()
            lsttest.Items(0).Selected = True
        End If
        If e.KeyCode = Keys.Enter Then
            Dim dt As New DataTable
            Dim str As String
            ' The typed text must equal hsn exactly. Single quotes are doubled so that they stay
            ' inside the string literal.
            str = "select testid,productname,type,price from tbltestheader where hsn='" & txtproduct.Text.Replace("'", "''") & "'"
            dt = GlobalValues.GetDataTable(str, dt)
            ' When more than one test has the same hsn, only the first row returned is used.
            If dt.Rows.Count <> 0 Then
                txtproductid.Text = dt.Rows(0)("testid").ToString
                txtproduct.Text = dt.Rows(0)("productname").ToString
                txtdesc.Text = dt.Rows(0)("type").ToString
                txtprice.Text = dt.Rows(0)("price").ToString
                ' btnadd_Click runs while the four test fields hold the looked-up values. They
                ' must stay filled until it returns, because they are cleared right after.
                btnadd_Click(sender, e)
                txtproductid.Clear()
                txtproduct.Clear()
                txtdesc.Clear()
                txtprice.Clear()
                txtproduct.Focus()

            Else
                ' With no match, the typed text is cleared and focus returns to the field for
                ' another try.
                txtproductid.Clear()
                txtproduct.Clear()
                txtdesc.Clear()
                txtprice.Clear()
                txtproduct.Focus()
                Exit Sub
            End If
        End If
    End Sub
End Class
