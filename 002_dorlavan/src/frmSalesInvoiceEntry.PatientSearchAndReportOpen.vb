' Handles the patient and line-item parts of a sales invoice form. Typing in txtname searches
' tblclient and fills the lstpatient list. Picking a row writes its client id into txtclientid,
' and that change loads the full record through pp_filladds and locks the patient fields. Clicking
' a grid line, or pressing Ctrl+R for the first line, either opens the saved report for that
' billing or loads the test template into dgv2 and proposes the next report number. With Option
' Compare Text, string comparisons such as the "--Select--" check ignore case.
Option Compare Text

Imports System.Data.SQLite

Partial Public Class frmSalesInvoiceEntry
    Inherits System.Windows.Forms.Form

    Private Sub txtname_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtname.TextChanged
        ' The list is emptied on every keystroke, so the rows shown always belong to the current
        ' text.
        lstpatient.Items.Clear()
        Dim dth As New DataTable
        Dim sql As String
        Dim where As String

        If txtname.Text <> "" And txtname.Text <> "--Select--" Then

            ' The search runs against name and mobile joined into one string, so one box finds a
            ' patient by either. A name or mobile that is NULL joins as empty text, so that client
            ' is still matched.
            where = "WHERE IFNULL(clientname, '') || IFNULL(mobile, '') LIKE @search"
            sql = "SELECT clientid, clientname, age, sex, mobile, upid FROM tblclient " & where & " ORDER BY clientname LIMIT 20"
            daH.SelectCommand = New SQLiteCommand(sql, con)
            ' Trimmed text is wrapped in % so it can match anywhere in the joined string. SQLite's
            ' LIKE ignores ASCII case, so "abc" matches "xABCy".
            daH.SelectCommand.Parameters.AddWithValue("@search", "%" + txtname.Text.Trim + "%")
            daH.Fill(dth)

            If dth.Rows.Count > 0 Then
                With lstpatient
                    For i As Integer = 0 To dth.Rows.Count - 1
                        ' The client id becomes the item text, and the sub-items follow in the
                        ' order 1 name, 2 age, 3 sex, 4 mobile. The Enter and double-click
                        ' handlers read the sub-items by those indices.
                        .Items.Add(dth.Rows(i).Item("clientid"), 0)
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dth.Rows(i).Item("clientname").ToString))
                        .Items(.Items.Count - 1).SubItems.Add(dth.Rows(i).Item("age"))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dth.Rows(i).Item("sex")))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dth.Rows(i).Item("mobile").ToString))
                    Next
                End With
                lstpatient.Visible = True
            Else
                lstpatient.Visible = False
                ' Clearing txtclientid fires its TextChanged handler, which re-enables the patient
                ' fields so a new patient can be typed in.
                txtclientid.Clear()
                txtupid.Clear()
                txtmobile.ReadOnly = False
                txtaddress.ReadOnly = False
                txtmobile.Clear()
                txtaddress.Clear()
            End If
        Else
            ' On this path `where` was never assigned, so it adds no text. The query then lists
            ' the first 20 clients by name with no filter.
            sql = "select clientid, clientname,age,sex, mobile,upid from tblclient  " & where & "  order by clientname Limit 20"
            daH.SelectCommand = New SQLiteCommand(sql, con)
            daH.Fill(dth)
            If dth.Rows.Count > 0 Then
                With lstpatient
                    For i As Integer = 0 To dth.Rows.Count - 1
                        .Items.Add(dth.Rows(i).Item("clientid"), 0)
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dth.Rows(i).Item("clientname").ToString))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dth.Rows(i).Item("age")))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dth.Rows(i).Item("sex")))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dth.Rows(i).Item("mobile").ToString))
                    Next
                End With
                lstpatient.Visible = True
            Else
                lstpatient.Visible = False
                txtclientid.Clear()
                txtupid.Clear()
                txtmobile.ReadOnly = False
                txtaddress.ReadOnly = False
                txtmobile.Clear()
                txtaddress.Clear()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copying the client id first makes txtclientid_TextChanged load the full record. The
    ''' remaining fields are then overwritten from the list row.
    ''' </summary>
    Private Sub lstpatient_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstpatient.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstpatient.SelectedItems.Count <> 0 Then
                With lstpatient.SelectedItems(0)
                    Me.txtclientid.Text = .Text
                    Me.txtname.Text = .SubItems(1).Text
                    Me.txtmobile.Text = .SubItems(4).Text
                    Me.cmbsex.Text = .SubItems(3).Text
                    Me.txtage.Text = .SubItems(2).Text
                End With
                ' The list is hidden last because setting txtname above runs the search again, and
                ' that search makes the list visible when it finds rows.
                lstpatient.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the same as pressing Enter on a selected row, including hiding the list only after the
    ''' fields are set.
    ''' </summary>
    Private Sub lstpatient_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstpatient.MouseDoubleClick
        If lstpatient.SelectedItems.Count <> 0 Then
            With lstpatient.SelectedItems(0)
                Me.txtclientid.Text = .Text
                Me.txtname.Text = .SubItems(1).Text
                Me.txtmobile.Text = .SubItems(4).Text
                Me.cmbsex.Text = .SubItems(3).Text
                Me.txtage.Text = .SubItems(2).Text
            End With
            lstpatient.Visible = False
        End If
    End Sub

    Private Sub lstpatient_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstpatient.Leave
        lstpatient.Visible = False
    End Sub

    Private Sub txtclientid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtclientid.TextChanged
        ' A non-empty id means an existing client. Their details are loaded and the fields that
        ' belong to the record are locked. An empty id unlocks them for a new entry.
        If txtclientid.Text <> "" Then

            pp_filladds()
            Me.cmbtitle.Enabled = False
            Me.txtfather.Enabled = False
            Me.txtmobile.Enabled = False
            Me.txtaddress.Enabled = False
            Me.cmbsex.Enabled = False
            Me.txtage.Enabled = False
            Me.cmbdmy.Enabled = False

        Else

            Me.cmbtitle.Enabled = True
            Me.txtfather.Enabled = True
            Me.txtmobile.Enabled = True
            Me.txtaddress.Enabled = True
            Me.cmbsex.Enabled = True
            Me.txtage.Enabled = True
            Me.cmbdmy.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Loads one client by id into the form and moves focus to the doctor box. If no row matches,
    ''' every field is left as it was.
    ''' </summary>
    Private Sub pp_filladds()
        Dim dth As New DataTable

        Dim sql As String = "select upid,clientid,clientname,mobile,adress,sex,age,dmy,title,father from tblclient where tblclient.clientid = @clientid LIMIT 1"
        daH.SelectCommand = New SQLiteCommand(sql, con)
        daH.SelectCommand.Parameters.AddWithValue("@clientid", txtclientid.Text)
        daH.Fill(dth)
        If dth.Rows.Count <> 0 Then
            Me.cmbtitle.Text = dth.Rows(0).Item("title").ToString
            Me.txtupid.Text = dth.Rows(0).Item("upid").ToString
            ' Setting txtname here runs the name search again, which refills lstpatient.
            Me.txtname.Text = dth.Rows(0).Item("clientname").ToString
            Me.txtfather.Text = dth.Rows(0).Item("father").ToString
            Me.txtmobile.Text = dth.Rows(0).Item("mobile").ToString
            Me.txtaddress.Text = dth.Rows(0).Item("adress").ToString
            Me.cmbsex.Text = dth.Rows(0).Item("sex").ToString
            Me.txtage.Text = dth.Rows(0).Item("age").ToString
            Me.cmbdmy.Text = dth.Rows(0).Item("dmy").ToString

            Me.txtdoctor.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Opens the patient entry form on the current client so its record can be edited there.
    ''' Nothing happens if no client is selected.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If txtclientid.Text <> "" Then
            PatientEntry.Show()
            PatientEntry.PP_Filldetails(txtclientid.Text)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the client's details from the database, for example after they were edited in the
    ''' patient entry form.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If txtclientid.Text <> "" Then
            pp_filladds()
        End If
    End Sub

    Private Sub btnnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnnew.Click
        PP_Clearall()
    End Sub


    Private Sub txtqty_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            PP_add()
        End If
    End Sub

    ''' <summary>
    ''' e.Modifiers = Keys.Control matches Ctrl alone, so Ctrl+Shift+R does not trigger the report
    ''' action.
    ''' </summary>
    Private Sub frmSalesInvoiceEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Keys.R AndAlso e.Modifiers = Keys.Control Then
            Dim dt As New DataTable

            ' Works like a click in column 1, but always on the first grid row. Column 4 holds the
            ' billing id and column 3 holds the test id.
            Dim sql As String = "select billingid from tblreportheader where billingid=@billingid "
            daH.SelectCommand = New SQLiteCommand(sql, con)
            daH.SelectCommand.Parameters.AddWithValue("@billingid", Convert.ToString(dgv.Item(4, 0).Value))
            daH.Fill(dt)
            If dt.Rows.Count <> 0 Then
                PP_Filldetails_report(dgv.Item(4, 0).Value)

            Else
                ' A test id of 0 means the line has no test template, so no report is prepared for
                ' it.
                If dgv.Item(3, 0).Value <> 0 Then
                    PP_Filldetails_test(dgv.Item(3, 0).Value, dgv.Item(4, 0).Value)
                    PP_Repno()
                End If
            End If
        End If


        If e.KeyCode = Keys.S AndAlso e.Modifiers = Keys.Control Then
            btnnext.PerformClick()
        End If

        If e.KeyCode = Keys.P AndAlso e.Modifiers = Keys.Control Then
            Button3.PerformClick()
        End If

        If e.KeyCode = Keys.N AndAlso e.Modifiers = Keys.Control Then
            PP_Clearall()
        End If
    End Sub


    ''' <summary>
    ''' Fills the report editor from a test template for a new report. Only detail rows whose mf is
    ''' the patient's sex, 'b', or blank are kept, and they come back in stored did order.
    ''' </summary>
    Sub PP_Filldetails_test(ByVal id As String, ByVal billid As String)
        Dim dth As New DataTable
        ' This local adapter hides the shared daH for the rest of this method.
        Dim daH As New SQLiteDataAdapter
        Dim str As String = "select testid,heading,method,hsn,productid,comment,did,hid,val1,val2,val3,val4,val5,min,max,testcode,indv_method,newpage from tbltestheader a, tbltestdetails b where a.testid=b.hid and a.testid = @testid  and (mf=@mf or mf='b' or mf='') order by b.did asc "
        daH.SelectCommand = New SQLiteCommand(str, con)
        daH.SelectCommand.Parameters.AddWithValue("@testid", id)
        daH.SelectCommand.Parameters.AddWithValue("@mf", cmbsex.Text)
        daH.Fill(dth)
        If dth.Rows.Count <> 0 Then

            Me.txtreportingdate.Text = Date.Now


            Me.txtproid.Text = dth.Rows(0).Item("testid").ToString
            Me.txthsn.Text = dth.Rows(0).Item("hsn").ToString
            Me.txtheading.Text = dth.Rows(0).Item("heading").ToString
            Me.txtmethod.Text = dth.Rows(0).Item("method").ToString
            ' The Rtf setter throws when the stored comment is not valid RTF, so that comment is
            ' shown as plain text instead.
            Try
                Me.txtcomment.Rtf = dth.Rows(0).Item("comment").ToString
            Catch ex As Exception
                Me.txtcomment.Text = dth.Rows(0).Item("comment").ToString
            End Try
            Me.cbnewpage.CheckState = dth.Rows(0).Item("newpage").ToString

            ' An empty report id marks this as a new report rather than one that is already saved.
            Me.txtrepid.Text = ""

            Me.txtbillingid.Text = billid

            ' Clearing dgv2 first stops template rows from piling up when the same or another test
            ' is opened again.
            dgv2.RowCount = 0
            For Each row As DataRow In dth.Rows
                With dgv2
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells("val1").Value = row("val1")
                    .Rows(.Rows.Count - 1).Cells("val2").Value = row("val2")
                    .Rows(.Rows.Count - 1).Cells("val3").Value = row("val3")
                    .Rows(.Rows.Count - 1).Cells("val4").Value = row("val4")
                    .Rows(.Rows.Count - 1).Cells("val5").Value = row("val5")
                    .Rows(.Rows.Count - 1).Cells("min").Value = row("min")
                    .Rows(.Rows.Count - 1).Cells("max").Value = row("max")
                    .Rows(.Rows.Count - 1).Cells("testcode").Value = row("testcode")
                    .Rows(.Rows.Count - 1).Cells("method").Value = row("indv_method")
                End With
            Next
            dth.Clear()
            PP_DGVAutoResize_Global(dgv2)
            dgv2.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            dgv2.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

            Me.dgv2.Select()
            ' Row 0 is sure to exist because this block runs only when the template had rows.
            Me.dgv2.CurrentCell = dgv2(4, 0)
        End If


    End Sub


    Private Sub dgv_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv.CellClick
        ' Column 0 deletes the line and column 1 opens its report or template. A header click
        ' (row -1) does neither.
        If e.RowIndex < 0 Then Exit Sub
        ' The value in column 4 is used both as the detail row id to delete and as the billing id
        ' to look up a report.
        If e.ColumnIndex = 0 Then
            Dim reply As String = MsgBox("Do you want delete test & report ?", MsgBoxStyle.YesNo)
            If reply = vbYes Then
                Dim sql As String = "delete from tblSalesInvoiceDetails where id=@id"
                daH.DeleteCommand = New SQLiteCommand(sql, con)
                daH.DeleteCommand.Parameters.AddWithValue("@id", Convert.ToString(dgv.Rows(e.RowIndex).Cells(4).Value))
                daH.DeleteCommand.ExecuteNonQuery()
                MsgBox("Data Deleted.", MsgBoxStyle.Information)
                dgv.Rows.Remove(dgv.Rows(e.RowIndex))

                PP_DGVAutoResize_Global(dgv)

                Dim sum As New Decimal

                ' The subtotal is summed again from the remaining rows. Val turns an empty price
                ' into 0, so prices 150, empty and 250 give 400.
                For Each drow As DataGridViewRow In dgv.Rows
                    sum = Val(sum) + Val(drow.Cells("price").Value)
                Next
                txtsubtotal.Text = sum

                ' Saves the header and details again so the stored invoice matches the reduced
                ' grid and subtotal.
                PP_SaveHeader_And_Details()
            End If

        ElseIf e.ColumnIndex = 1 Then
            Dim dt As New DataTable

            Dim sql As String = "select billingid from tblreportheader where billingid=@billingid "
            daH.SelectCommand = New SQLiteCommand(sql, con)
            daH.SelectCommand.Parameters.AddWithValue("@billingid", Convert.ToString(dgv.Rows(e.RowIndex).Cells(4).Value))
            daH.Fill(dt)
            If dt.Rows.Count <> 0 Then
                PP_Filldetails_report(dgv.Rows(e.RowIndex).Cells(4).Value)

            Else
                If dgv.Rows(e.RowIndex).Cells(3).Value <> 0 Then
                    PP_Filldetails_test(dgv.Rows(e.RowIndex).Cells(3).Value, dgv.Rows(e.RowIndex).Cells(4).Value)
                    PP_Repno()
                End If
            End If

        End If
    End Sub


    ''' <summary>
    ''' Proposes the next report number as the highest saved repno plus one. For example, a maximum
    ''' of 41 gives 42. On an empty table MAX returns NULL, so the text is empty, Val gives 0, and
    ''' the result is 1.
    ''' </summary>
    Private Sub PP_Repno()
        Dim dth As New DataTable
        Dim str As String = "select max(repno) from tblreportheader"
        daH.SelectCommand = New SQLiteCommand(str, con)
        daH.Fill(dth)
        If dth.Rows.Count <> 0 Then
            txtrepno.Text = Val(dth.Rows(0).Item(0).ToString) + 1
        Else
            txtrepno.Text = 1
        End If
    End Sub

End Class
