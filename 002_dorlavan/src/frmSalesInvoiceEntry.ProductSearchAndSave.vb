' Drives the product picker and the saving of a sales invoice on frmSalesInvoiceEntry. Typing in
' txtproduct queries tbltestheader and fills lsttest with up to 20 matches. Picking one by Enter
' or click writes its id to txtproductid and its name to txtproduct, hides GroupBox2 and calls
' btnadd_Click. Writing txtproductid loads type, unit and price, and an agent rate from
' tblagentrate can replace that price. PP_SaveHeader_And_Details writes the client, the invoice
' header and the new grid lines in one transaction on the shared connection con, then reloads the
' invoice through PP_Filldetails.
Option Compare Text

Partial Public Class frmSalesInvoiceEntry
    Inherits System.Windows.Forms.Form

    Private Sub txtproduct_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtproduct.TextChanged

        ' The list is cleared on every change of the text, so only rows from the latest query
        ' remain.
        lsttest.Items.Clear()
        Dim dt As New DataTable
        Dim filter As String
        ' Option Compare Text makes this placeholder check ignore case. An empty box or the
        ' placeholder goes to the Else branch, which lists the first 20 products by name with no
        ' filter.
        If txtproduct.Text <> "" And txtproduct.Text <> "--Select--" Then

            filter = "where productname LIKE @productname"
            Dim SQL = "select testid,productname,price,hsn from tbltestheader " & filter & "  order by productname limit 20"
            daH.SelectCommand = New SQLite.SQLiteCommand(SQL, con)
            ' The trimmed term is wrapped in wildcards, so typing 'abc' matches any name
            ' containing it, such as 'XABCY'. SQLite's LIKE also ignores ASCII case.
            daH.SelectCommand.Parameters.AddWithValue("@productname", "%" & txtproduct.Text.Trim & "%")
            daH.Fill(dt)
            If dt.Rows.Count > 0 Then
                For i = 0 To dt.Rows.Count - 1
                    With lsttest
                        ' Column 0 holds testid, which the Enter and click handlers copy into
                        ' txtproductid. Column 1 holds the upper-cased name and column 2 the
                        ' price. The hsn column is fetched but not added to the list.
                        .Items.Add(dt.Rows(i)("testid"), 0)
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt.Rows(i)("productname")))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt.Rows(i)("price")))

                    End With
                Next
            End If
        Else
            ' filter is never assigned on this path, so it concatenates as an empty string and the
            ' query has no WHERE clause.
            Dim SQL = "select testid,productname,price,hsn from tbltestheader  " & filter & "  order by productname  limit 20"
            daH.SelectCommand = New SQLite.SQLiteCommand(SQL, con)
            daH.Fill(dt)
            If dt.Rows.Count > 0 Then

                For i = 0 To dt.Rows.Count - 1
                    With lsttest
                        .Items.Add(dt.Rows(i)("testid"), 0)
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt.Rows(i)("productname")))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt.Rows(i)("price")))

                    End With
                Next

            End If
        End If

    End Sub
    Private Sub lsttest_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lsttest.KeyDown
        If e.KeyCode = Keys.Enter AndAlso lsttest.SelectedItems.Count <> 0 Then

            txtproductid.Text = lsttest.SelectedItems(0).SubItems(0).Text
            ' Setting txtproduct fires txtproduct_TextChanged, which refills lsttest with
            ' matches for the chosen name.
            txtproduct.Text = lsttest.FocusedItem.SubItems(1).Text
            GroupBox2.Visible = False

            ' txtproductid is set first so its TextChanged handler has already loaded type, unit
            ' and price before btnadd_Click runs.
            btnadd_Click(sender, e)
        End If
    End Sub
    Private Sub lsttest_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lsttest.MouseClick
        ' This follows the same order as the Enter path in lsttest_KeyDown. It reads
        ' SelectedItems(0) directly, so it relies on the click having selected an item.
        txtproductid.Text = lsttest.SelectedItems(0).SubItems(0).Text
        txtproduct.Text = lsttest.FocusedItem.SubItems(1).Text
        GroupBox2.Visible = False
        btnadd_Click(sender, e)

    End Sub
    Private Sub lsttest_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lsttest.MouseDoubleClick

    End Sub
    Private Sub txtdesc_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdesc.Enter
        GroupBox2.Visible = False
    End Sub

    Private Sub cmbunit_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        GroupBox2.Visible = False
    End Sub

    Private Sub txtqty_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        GroupBox2.Visible = False
    End Sub

    Private Sub txtproductid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtproductid.TextChanged
        Dim dt As New DataTable
        ' Single quotes in the id are doubled so the value stays inside the SQL string literal.
        ' Type goes to txtdesc, hsn to txtunit and the catalogue price to txtprice. The newpage
        ' column is not read.
        Dim Q = "select price,type,hsn,newpage from tbltestheader where testid='" & txtproductid.Text.Replace("'", "''") & "'"
        dt = GetDataTable(Q, dt)
        If dt.Rows.Count <> 0 Then

            txtdesc.Text = dt.Rows(0)("type").ToString
            txtunit.Text = dt.Rows(0)("hsn").ToString
            txtprice.Text = dt.Rows(0)("price").ToString
        End If
        Dim dta As New DataTable


        ' The agent rate is looked up by both product and txtagid. When a row exists, its rate
        ' replaces the catalogue price set above; otherwise the catalogue price stays. txtagid
        ' must already hold the agent for the override to apply.
        Dim Q2 = "SELECT rate FROM tblagentrate WHERE testid='" & txtproductid.Text.Replace("'", "''") & "' and agid='" & txtagid.Text.Replace("'", "''") & "' "
        dta = GetDataTable(Q2, dta)
        If dta.Rows.Count <> 0 Then
            txtprice.Text = dta.Rows(0)("rate").ToString
        Else

        End If


    End Sub
    Private Sub PP_SaveHeader_And_Details()

        Dim MyTrans As SQLite.SQLiteTransaction
        ' Every insert and update below runs on con inside this transaction, so a failure at any
        ' step rolls back the client, header and detail writes together.
        MyTrans = con.BeginTransaction
        Dim da As New SQLite.SQLiteDataAdapter
        'master table insertion
        Dim id, cid, productid, productname, price, des, unit As String
        Dim edate, ddate, updon As String

        ' The three date boxes must parse with CDate, and this runs before the Try, so a bad date
        ' leaves the method without reaching the rollback message. Text in the yyyy-MM-dd HH:mm
        ' form sorts in time order as a plain string.
        edate = CDate(txtdate.Text).ToString("yyyy-MM-dd HH:mm")
        ddate = CDate(txtddate.Text).ToString("yyyy-MM-dd HH:mm")
        updon = CDate(txtupdatedon.Text).ToString("yyyy-MM-dd HH:mm")
        Try
            ' CLIENT Insert or Update Block
            If txtclientid.Text = "" Then


                ' A blank txtclientid means a new client. The insert and last_insert_rowid() run
                ' in one command, so ExecuteScalar returns the new client's row id. f1, f2 and f3
                ' are stored as empty strings.
                Dim ASQL = "INSERT INTO tblclient (clientname, adress, mobile, sex, age, dmy, title, father, upid, f1, f2, f3) VALUES (@name, @address, @mobile, @sex, @age, @dmy, @title, @father, @upid, '', '', ''); SELECT last_insert_rowid();"

                Using CMD As New SQLite.SQLiteCommand(ASQL, con, MyTrans)
                    CMD.Parameters.AddWithValue("@name", txtname.Text)
                    CMD.Parameters.AddWithValue("@address", txtaddress.Text)
                    CMD.Parameters.AddWithValue("@mobile", txtmobile.Text)
                    CMD.Parameters.AddWithValue("@sex", cmbsex.Text)
                    CMD.Parameters.AddWithValue("@age", txtage.Text)
                    CMD.Parameters.AddWithValue("@dmy", cmbdmy.Text)
                    CMD.Parameters.AddWithValue("@title", cmbtitle.Text)
                    CMD.Parameters.AddWithValue("@father", txtfather.Text)
                    CMD.Parameters.AddWithValue("@upid", txtupid.Text)
                    cid = CMD.ExecuteScalar().ToString()

                End Using
            Else
                ' An existing client's id is reused as it is, and that client's stored details are
                ' not updated here.
                cid = txtclientid.Text
            End If
            If txtid.Text = "" Then '---------------------new entry
                Dim ASQL As String
                ' With the setting 'auto' (case-insensitive under Option Compare Text), the next
                ' number comes from the header with the highest id, not the highest invno. This
                ' read runs inside the same transaction.
                If My.Settings.invno = "auto" Then
                    Dim dt As New DataTable

                    ASQL = "SELECT invno FROM tblSalesInvoiceHeader ORDER BY id DESC LIMIT 1"

                    da.SelectCommand = New SQLite.SQLiteCommand(ASQL, con, MyTrans)
                    da.Fill(dt)
                    If dt.Rows.Count <> 0 Then
                        ' Val reads only leading digits, so a last invno of '41' gives 42, '12A'
                        ' gives 13, and a non-numeric value gives 1. An empty table takes the Else
                        ' branch and gives '1'.
                        txtinvno.Text = Val(dt.Rows(0)(0).ToString) + 1

                    Else

                        txtinvno.Text = "1"
                    End If
                    dt.Clear()
                End If
                ' A new header starts with balance '0' and status 'Pending' and records the user
                ' from MDIParent1.Label2. The trailing SELECT returns the new header id, which the
                ' detail rows use as headerid.
                ASQL = "INSERT INTO tblSalesInvoiceHeader (invno, clientid, edate, ddate, disper, othercharges, paidamount, paymenttype, remarks, subtotal, discount, total, balance, status, due, updatedate, userid, hosgroup, refby) VALUES (@invno, @clientid, @edate, @ddate, @disper, @othercharges, @paidamount, @paymenttype, @remarks, @subtotal, @discount, @total, '0', 'Pending', @due, @updatedate, @userid, @hosgroup, @refby); SELECT last_insert_rowid();"

                Using CMD As New SQLite.SQLiteCommand(ASQL, con, MyTrans)
                    CMD.Parameters.AddWithValue("@invno", (txtinvno.Text))
                    CMD.Parameters.AddWithValue("@clientid", cid)
                    CMD.Parameters.AddWithValue("@edate", edate)
                    CMD.Parameters.AddWithValue("@ddate", ddate)
                    CMD.Parameters.AddWithValue("@disper", txtdiscountper.Text)
                    CMD.Parameters.AddWithValue("@othercharges", txtothercharges.Text)
                    CMD.Parameters.AddWithValue("@paidamount", txtpaidamount_main.Text)
                    CMD.Parameters.AddWithValue("@paymenttype", cmbmode.Text)
                    CMD.Parameters.AddWithValue("@remarks", (txtremarks.Text))
                    CMD.Parameters.AddWithValue("@subtotal", txtsubtotal.Text)
                    CMD.Parameters.AddWithValue("@discount", txtdiscountamount.Text)
                    CMD.Parameters.AddWithValue("@total", txtgtotal.Text)
                    CMD.Parameters.AddWithValue("@due", txtdue.Text)
                    CMD.Parameters.AddWithValue("@updatedate", updon)
                    CMD.Parameters.AddWithValue("@userid", MDIParent1.Label2.Text)
                    CMD.Parameters.AddWithValue("@hosgroup", txtagid.Text)
                    CMD.Parameters.AddWithValue("@refby", txtdocid.Text)

                    id = CMD.ExecuteScalar().ToString()

                End Using

            Else
                ' The update rewrites the same fields and resets balance to '0', but it leaves
                ' status and userid as they are stored.
                Dim ASQL = "UPDATE tblSalesInvoiceHeader SET invno=@invno, clientid=@clientid, edate=@edate, ddate=@ddate, disper=@disper, othercharges=@othercharges, paidamount=@paidamount, paymenttype=@paymenttype, remarks=@remarks, subtotal=@subtotal, discount=@discount, total=@total, balance='0', due=@due, updatedate=@updatedate, hosgroup=@hosgroup, refby=@refby WHERE id=@id"
                Using CMD As New SQLite.SQLiteCommand(ASQL, con, MyTrans)
                    CMD.Parameters.AddWithValue("@invno", (txtinvno.Text))
                    CMD.Parameters.AddWithValue("@clientid", cid)
                    CMD.Parameters.AddWithValue("@edate", edate)
                    CMD.Parameters.AddWithValue("@ddate", ddate)
                    CMD.Parameters.AddWithValue("@disper", txtdiscountper.Text)
                    CMD.Parameters.AddWithValue("@othercharges", txtothercharges.Text)
                    CMD.Parameters.AddWithValue("@paidamount", txtpaidamount_main.Text)
                    CMD.Parameters.AddWithValue("@paymenttype", cmbmode.Text)
                    CMD.Parameters.AddWithValue("@remarks", (txtremarks.Text))
                    CMD.Parameters.AddWithValue("@subtotal", txtsubtotal.Text)
                    CMD.Parameters.AddWithValue("@discount", txtdiscountamount.Text)
                    CMD.Parameters.AddWithValue("@total", txtgtotal.Text)
                    CMD.Parameters.AddWithValue("@due", txtdue.Text)
                    CMD.Parameters.AddWithValue("@updatedate", updon)
                    CMD.Parameters.AddWithValue("@hosgroup", txtagid.Text)
                    CMD.Parameters.AddWithValue("@refby", txtdocid.Text)
                    CMD.Parameters.AddWithValue("@id", txtid.Text)

                    CMD.ExecuteNonQuery()
                End Using
                id = txtid.Text

            End If
            'detail table insertion
            For Each row As DataGridViewRow In dgv.Rows
                ' This skips the grid's blank placeholder row for new entries.
                If row.IsNewRow = False Then
                    productid = row.Cells("productid").Value
                    productname = row.Cells("productname").Value
                    des = row.Cells("type").Value
                    unit = row.Cells("unit").Value
                    price = row.Cells("price").Value

                    ' Only lines with did = 0 are inserted. Rows that already carry a did are
                    ' neither updated nor deleted here, so changes to saved lines are not written
                    ' by this loop.
                    If row.Cells("did").Value = 0 Then


                        ' Each new line stores qty as '0', sets amount equal to price, and starts
                        ' with reporting 'Pending'.
                        Dim ASQL = "INSERT INTO tblSalesInvoiceDetails (headerid, productid, productname, description, unit, qty, price, amount, reporting) VALUES (@headerid, @productid, @productname, @description, @unit, '0', @price, @amount, 'Pending')"
                        Using CMD As New SQLite.SQLiteCommand(ASQL, con, MyTrans)
                            CMD.Parameters.AddWithValue("@headerid", id)
                            CMD.Parameters.AddWithValue("@productid", productid)
                            CMD.Parameters.AddWithValue("@productname", productname)
                            CMD.Parameters.AddWithValue("@description", des)
                            CMD.Parameters.AddWithValue("@unit", unit)
                            CMD.Parameters.AddWithValue("@price", price)
                            CMD.Parameters.AddWithValue("@amount", price)
                            CMD.ExecuteNonQuery()
                        End Using
                    End If

                End If
            Next
            MyTrans.Commit()

            ' The form is reloaded from the saved header id only after the commit has succeeded.
            PP_Filldetails(id)

        Catch ex As Exception

            ' Rollback also undoes a client inserted earlier in this call. txtinvno keeps any auto
            ' number already written to it.
            MyTrans.Rollback()
            MsgBox("Data Not Saved. " & ex.Message & "", MsgBoxStyle.Critical)
        End Try

    End Sub
    Public Function sendSMS(ByVal typ As String)

    End Function
    Private Sub txtname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtname.KeyDown
        ' Down moves into lstpatient and selects its first item, but only when the list has items.
        ' Otherwise the key is left alone.
        If e.KeyCode = Keys.Down And lstpatient.Items.Count > 0 Then
            lstpatient.Focus()
            lstpatient.Items(0).Selected = True
        ElseIf e.KeyCode = Keys.Enter Then
            txtfather.Focus()

        End If
    End Sub
End Class
