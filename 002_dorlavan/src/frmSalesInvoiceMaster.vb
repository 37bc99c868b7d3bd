' Lists sales invoices from SQLite for a date range in an MDI child grid. The list can be narrowed
' by optional user, patient, doctor and unpaid filters, and labels show totals for billed, paid
' and outstanding amounts. Typing in the patient or doctor box runs a LIKE search into a drop-down
' ListView, and picking a row copies its id into txtclientid or txtdocid; the filter queries read
' those id boxes, not the typed names. Grid buttons in columns 0 and 1 open an invoice in
' frmSalesInvoiceEntry or delete it, and printing reruns the same filters into the Crystal report
' shown on the Print form. Option Compare Text makes = and <> on strings case-insensitive, so
' "--select--" matches "--Select--", but String.Contains in the load handler is not affected.
Option Compare Text

Imports System.Data.SQLite
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Text


Public Class frmSalesInvoiceMaster
    ''' <summary>
    ''' Shared by both type-ahead lookups; each keystroke replaces its SelectCommand before filling,
    ''' so no query or parameter carries over from one lookup to the other.
    ''' </summary>
    Dim daH As New SQLiteDataAdapter
    Dim da As New SQLiteDataAdapter
    ''' <summary>
    ''' Kept across prints: each pp_Filldetails_Print call that finds rows replaces its data source
    ''' and hands it to Print.crv.
    ''' </summary>
    Dim report As New Report


    Public Sub New()
        InitializeComponent()
        ' Given before its window is made: under Mono a window moved under the MDI client afterwards
        ' still gets messages once it is closed.
        Me.MdiParent = MDIParent1
    End Sub

    ''' <summary>
    ''' Fills the user combo and shows the invoices for the pickers' starting range. The edit and
    ''' delete columns are revealed only when MDIParent1.Label4's text contains EDIT or DELETE, and
    ''' they stay hidden otherwise.
    ''' </summary>
    Private Sub frmSalesInvoiceMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = MDIParent1
        FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

        ' cmbuser.SelectedValue is later sent as @userid and compared with b.userid, which joins
        ' tbluser.id, so id must be the value side here.
        PP_FillCombo(cmbuser, "SELECT id, userid FROM tbluser", "userid", "id")
        pp_Filldetails_edate()

        If MDIParent1.Label4.Text.Contains("EDIT") Then
            dgv1.Columns(0).Visible = True
        End If
        If MDIParent1.Label4.Text.Contains("DELETE") Then
            dgv1.Columns(1).Visible = True
        End If
    End Sub
    Public Sub pp_Filldetails_edate_old()
        Dim dtfrom, dtto As Date
        Dim c1, c2 As String


        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter
        Dim sql As String
        dtfrom = dtp1.Text
        c1 = dtfrom.Month.ToString & "/" & dtfrom.Day.ToString & "/" & dtfrom.Year.ToString


        dtto = CDate(dtp2.Text).AddDays(CDbl("2") - 1)
        c2 = dtto.Month.ToString & "/" & dtto.Day.ToString & "/" & dtto.Year.ToString


        da.SelectCommand = New SQLiteCommand(sql, con)
        da.Fill(dt)


        If dt.Rows.Count <> 0 Then
            dgv1.DataSource = dt


            dgv1.Columns(2).Visible = False

            PP_DGVAutoResize_Global(dgv1)
            dgv1.Visible = True


            Dim s1, s2, t1 As Decimal
            For Each r As DataGridViewRow In dgv1.Rows
                s1 = Val(s1) + Val(r.Cells("total").Value)
                s2 = Val(s2) + Val(r.Cells("paid").Value)
                t1 = Val(t1) + Val(r.Cells("Balance").Value)

            Next


            lbltotal.Text = s1
            lblpaid.Text = s2
            lblbal.Text = t1
        Else
            dgv1.Visible = False

            lbltotal.Text = "0.00"
            lblpaid.Text = "0.00"
            lblbal.Text = "0.00"
        End If
        dgv1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgv1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

    End Sub
    Private Sub btnclose_Click(sender As Object, e As EventArgs)
        Me.Close()

    End Sub
    ''' <summary>
    ''' Column 0 opens the clicked invoice for editing and column 1 deletes it, and both read the
    ''' invoice id from cell 3. Clicks on the header row (index -1) and on any other column do
    ''' nothing.
    ''' </summary>
    Private Sub dgv1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellClick

        Dim reply As String

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        If e.ColumnIndex = 0 Then
            ' Closing the default instance first disposes any entry form already open, so Show
            ' brings up a fresh one before PP_Filldetails loads the chosen invoice into it.
            frmSalesInvoiceEntry.Close()
            frmSalesInvoiceEntry.Show()

            frmSalesInvoiceEntry.PP_Filldetails(dgv1.Rows(e.RowIndex).Cells(3).Value)
        ElseIf e.ColumnIndex = 1 Then
            ' Only a Yes answer deletes; No leaves the row and the grid as they are.
            reply = MsgBox("Do You Want To Delete Data Permanently ?", MsgBoxStyle.YesNo)
            If reply = vbYes Then
                PP_Delete(dgv1.Rows(e.RowIndex).Cells(3).Value)
            End If
        End If

    End Sub
    Private Sub PP_Delete(ByVal id As String)
        Dim da As New SQLiteDataAdapter
        Dim sqlstr As String
        Try
            sqlstr = "delete from tblSalesInvoiceheader where id=@id;delete from tblSalesInvoiceDetails where headerid=@id"

            da.DeleteCommand = New SQLiteCommand(sqlstr, con)
            da.DeleteCommand.Parameters.AddWithValue("@id", id)
            da.DeleteCommand.ExecuteNonQuery()

            MsgBox("Data Deleted Successfully")

            pp_Filldetails_edate()
        Catch ex As Exception
            MsgBox("Data Not Deleted !")
        End Try

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After a Yes, the report is filled before the Print form is shown, and that form's Button1
    ''' and btnprint are hidden. If the filters match nothing, the report source is not replaced,
    ''' yet the form still opens.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim aa As String
        aa = MsgBox("Do you want print report ?", MsgBoxStyle.YesNo)
        If aa = vbYes Then
            pp_Filldetails_Print()
            Print.Show()
            Print.Button1.Visible = False
            Print.btnprint.Visible = False
        End If

    End Sub

    Private Sub frmSalesInvoiceMaster_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' pp_Filldetails_edate rebinds the grid only when rows come back, so the previous result is
    ''' unbound and cleared here first. An empty search then leaves an empty, hidden grid instead of
    ''' the old rows.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        dgv1.DataSource = Nothing
        dgv1.RowCount = 0
        dgv1.Refresh()

        pp_Filldetails_edate()
    End Sub
    ''' <summary>
    ''' Builds the list query from the date pickers and the four check boxes, fills a table, binds
    ''' it to dgv1 and totals the Total and Paid columns into the three labels. Load, the search
    ''' button and PP_Delete all rely on it to refresh the grid.
    ''' </summary>
    Public Sub pp_Filldetails_edate()

        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter
        Dim dtfrom, dtto As Date
        Dim sql, strcheck1, strcheck2, strcheck3, struser As String
        Dim s1, s2, t1 As Decimal

        ' The picker text is converted to Date with the current culture, then written as
        ' yyyy-MM-dd, a form that SQLite's date() accepts.
        dtfrom = dtp1.Text
        dtto = dtp2.Text

        Dim c1, c2 As String
        c1 = dtfrom.ToString("yyyy-MM-dd")
        c2 = dtto.ToString("yyyy-MM-dd")

        strcheck1 = ""
        strcheck2 = ""
        strcheck3 = ""
        struser = ""


        ' Each checked box appends one AND clause here and binds its parameter further down under
        ' the same test, so the two places must stay paired. The clause order does not matter
        ' because all are ANDed.
        If CheckBox2.Checked = True Then
            struser = " AND b.userid=@userid"
        End If
        If CheckBox3.Checked = True Then
            strcheck3 = " AND a.clientid=@clientid"
        End If
        If CheckBox4.Checked = True Then
            strcheck2 = " AND c.docid=@docid"
        End If
        If CheckBox1.Checked = True Then

            ' Keeps only invoices whose paid amount differs from the total, so overpaid invoices
            ' are kept along with those still owing.
            strcheck1 = " AND b.Total<>b.paidamount "
        End If

        ' Both sides go through date(), so the time of day is dropped and the whole end day
        ' counts; for example, an entry at 18:30 on the end date matches. The inner joins drop any
        ' invoice that lacks a matching client, doctor or user row. Bound columns follow the
        ' grid's three fixed columns, which puts b.id at index 3. The totals loop reads the
        ' 'Total' and 'Paid' aliases by name.
        sql = "SELECT b.id,b.invno AS 'Ref No.',strftime('%d-%m-%Y %H:%M', b.edate) AS 'Entry Date',a.clientname AS 'Patient Name',a.Age,a.Sex,a.mobile AS 'Contact No.', b.Total,b.paidamount AS 'Paid',b.Total - b.paidamount AS Balance,c.docname AS 'Ref By',d.Userid,(SELECT GROUP_CONCAT(x.productname || ' - ' || x.reporting, '; ') FROM tblSalesInvoiceDetails x WHERE(b.id = x.headerid)) AS 'Test Name' FROM tblclient a JOIN tblsalesinvoiceheader b ON a.clientid = b.clientid JOIN tbldoctor c ON b.refby = c.docid JOIN tbluser d ON b.userid = d.id WHERE date(b.edate) BETWEEN date(@c1) AND date(@c2) " & strcheck1 & strcheck2 & strcheck3 & struser & " ORDER BY b.edate DESC, b.id DESC"

        da.SelectCommand = New SQLiteCommand(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@c1", c1)
        da.SelectCommand.Parameters.AddWithValue("@c2", c2)
        If CheckBox2.Checked = True Then
            da.SelectCommand.Parameters.AddWithValue("@userid", cmbuser.SelectedValue.ToString)
        End If
        If CheckBox3.Checked = True Then
            da.SelectCommand.Parameters.AddWithValue("@clientid", txtclientid.Text)
        End If
        If CheckBox4.Checked = True Then
            da.SelectCommand.Parameters.AddWithValue("@docid", txtdocid.Text)
        End If
        da.Fill(dt)

        If dt.Rows.Count <> 0 Then
            dgv1.DataSource = dt

            ' Hides b.id, which dgv1_CellClick still reads.
            dgv1.Columns(3).Visible = False
            PP_DGVAutoResize_Global(dgv1)
            dgv1.Visible = True

            ' Example: Totals of 500 and 300 with Paid of 500 and 100 give 800 billed and 600
            ' paid. The balance is then 200, taken as the difference rather than summed from the
            ' Balance column.
            For Each r As DataGridViewRow In dgv1.Rows
                s1 += Val(r.Cells("Total").Value)
                s2 += Val(r.Cells("Paid").Value)
            Next
            t1 = s1 - s2
            lbltotal.Text = s1
            lblpaid.Text = s2
            lblbal.Text = t1
        Else
            ' With no rows the grid is hidden but keeps whatever DataSource it had.
            dgv1.Visible = False

            lbltotal.Text = "0.00"
            lblpaid.Text = "0.00"
            lblbal.Text = "0.00"
        End If

    End Sub
    ''' <summary>
    ''' Uses the same date range and filters as pp_Filldetails_edate, but selects raw edate,
    ''' subtotal, other charges and discount without display aliases. Rows are sorted oldest first,
    ''' and the table goes to the shared report.
    ''' </summary>
    Public Sub pp_Filldetails_Print()
        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter
        Dim dtfrom, dtto As Date
        Dim sql, strcheck1, strcheck2, strcheck3, struser As String


        dtfrom = dtp1.Text
        dtto = dtp2.Text


        Dim c1, c2 As String
        c1 = dtfrom.ToString("yyyy-MM-dd")
        c2 = dtto.ToString("yyyy-MM-dd")


        strcheck1 = ""
        strcheck2 = ""
        strcheck3 = ""
        struser = ""


        If CheckBox2.Checked = True Then
            struser = " AND b.userid=@userid"
        End If
        If CheckBox3.Checked = True Then

            strcheck3 = " AND a.clientid=@clientid"
        End If
        If CheckBox4.Checked = True Then

            strcheck2 = " AND c.docid=@docid"
        End If
        If CheckBox1.Checked = True Then

            strcheck1 = " AND b.Total<>b.paidamount "
        End If

        ' The report takes its fields from these column names through SetDataSource, so any change
        ' here has to be made together with the report.
        sql = "select b.id,b.invno,b.edate,a.clientname,a.Age,a.Sex,a.mobile, b.subtotal,b.othercharges,b.discount,b.paidamount,c.docname,d.userid,(SELECT GROUP_CONCAT(x.productname || ' - ' || x.reporting, '; ') FROM tblSalesInvoiceDetails x WHERE(b.id = x.headerid)) AS 'Test Name' from tblclient a,tblsalesinvoiceheader b, tbldoctor c, tbluser d where a.clientid=b.clientid and b.refby=c.docid and b.userid=d.id and date(b.edate) BETWEEN date(@c1) AND date(@c2) " & strcheck1 & strcheck2 & strcheck3 & struser & " order by b.edate asc,b.id asc"

        da.SelectCommand = New SQLiteCommand(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@c1", c1)
        da.SelectCommand.Parameters.AddWithValue("@c2", c2)
        If CheckBox2.Checked = True Then
            da.SelectCommand.Parameters.AddWithValue("@userid", cmbuser.SelectedValue.ToString)
        End If
        If CheckBox3.Checked = True Then
            da.SelectCommand.Parameters.AddWithValue("@clientid", txtclientid.Text)
        End If
        If CheckBox4.Checked = True Then
            da.SelectCommand.Parameters.AddWithValue("@docid", txtdocid.Text)
        End If
        da.Fill(dt)

        ' With no rows the report keeps its previous data source and crv is not shown again.
        If dt.Rows.Count <> 0 Then

            report.SetDataSource(dt)
            Print.crv.ReportSource = report
            Print.crv.Show()
        End If


    End Sub
    Public Sub pp_Filldetails_Print1()
        Dim dt As New DataTable

        Dim build As New StringBuilder
        build.AppendLine("SELECT")
        build.AppendLine("  b.id,")
        build.AppendLine("  b.invno    AS 'Ref No.',")
        build.AppendLine("  b.edate    AS 'Entry Date',")
        build.AppendLine("  a.clientname AS 'Patient Name',")
        build.AppendLine("  a.Age,")
        build.AppendLine("  a.Sex,")
        build.AppendLine("  a.mobile   AS 'Contact No.',")
        build.AppendLine("  b.Total,")
        build.AppendLine("  b.paidamount AS 'Paid',")
        build.AppendLine("  b.Total - b.paidamount AS Balance,")
        build.AppendLine("  c.docname  AS 'Ref By',")
        build.AppendLine("  d.Userid,")
        build.AppendLine("  (")
        build.AppendLine("    SELECT GROUP_CONCAT(x.productname || ' - ' || x.reporting, '; ')")
        build.AppendLine("    FROM tblSalesInvoiceDetails x")
        build.AppendLine("    WHERE x.headerid = b.id")
        build.AppendLine("  ) AS 'Test Name'")
        build.AppendLine("FROM tblclient a")
        build.AppendLine("JOIN tblsalesinvoiceheader b ON a.clientid = b.clientid")
        build.AppendLine("JOIN tbldoctor c           ON b.refby    = c.docid")
        build.AppendLine("JOIN tbluser d             ON b.userid   = d.id")
        build.AppendLine("WHERE b.edate BETWEEN @StartDate AND @EndDate")
        If CheckBox1.Checked Then
            build.AppendLine("  AND b.Total <> b.paidamount")
        End If

        If CheckBox2.Checked Then
            build.AppendLine("  AND b.userid = @UserId")
        End If
        If CheckBox3.Checked Then
            build.AppendLine("  AND a.clientid = @ClientId")
        End If

        If CheckBox4.Checked Then
            build.AppendLine("  AND c.docid    = @DocId")
        End If

        build.AppendLine("ORDER BY b.edate DESC, b.id DESC;")


        ' The Using blocks dispose the command and the adapter once the fill ends. The dates come
        ' from the pickers' Value, so no text parsing is involved, and the id boxes are trimmed
        ' before binding.
        Using cmd As New SQLiteCommand(build.ToString(), con)
            cmd.Parameters.AddWithValue("@StartDate", dtp1.Value.ToString("yyyy-MM-dd"))
            cmd.Parameters.AddWithValue("@EndDate", dtp2.Value.ToString("yyyy-MM-dd"))

            If CheckBox2.Checked Then
                cmd.Parameters.AddWithValue("@UserId", cmbuser.SelectedValue)
            End If

            If CheckBox3.Checked Then
                cmd.Parameters.AddWithValue("@ClientId", txtclientid.Text.Trim())
            End If

            If CheckBox4.Checked Then
                cmd.Parameters.AddWithValue("@DocId", txtdocid.Text.Trim())
            End If
            Using da As New SQLiteDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using

        If dt.Rows.Count > 0 Then
        End If


    End Sub

    ''' <summary>
    ''' Patient type-ahead: each edit clears lstpatient and reloads up to 20 clients sorted by name.
    ''' Each row carries the edate of that client's latest invoice as Last_Entry.
    ''' </summary>
    Private Sub txtname_TextChanged(sender As Object, e As EventArgs) Handles txtname.TextChanged
        Dim strcheck1 As String

        lstpatient.Items.Clear()
        Dim dt1 As New DataTable
        Dim sql1 As String

        If txtname.Text <> "" And txtname.Text <> "--Select--" Then

            ' The three columns are joined into one string before LIKE, so a term can span two
            ' fields; a name ending in AN followed by a mobile starting 98 matches "AN98". If any
            ' of the three is NULL, the joined value is NULL and that client is never found.
            ' SQLite's LIKE ignores ASCII case.
            strcheck1 = "where clientname || mobile || upid LIKE @search"

            sql1 = "select clientid, clientname,age,sex, mobile,upid,(select edate from tblSalesInvoiceHeader b where a.clientid=b.clientid order by edate desc limit 1) Last_Entry from tblclient a  " & strcheck1 & "  order by clientname limit 20"
            daH.SelectCommand = New SQLiteCommand(sql1, con)
            daH.SelectCommand.Parameters.AddWithValue("@search", "%" & txtname.Text.Trim & "%")
            daH.Fill(dt1)

            If dt1.Rows.Count > 0 Then

                With lstpatient
                    For i As Integer = 0 To dt1.Rows.Count - 1


                        ' The item text is clientid, shown in a zero-width column, and selection
                        ' copies it into txtclientid. The subitem order must follow the lstpatient
                        ' headers.
                        .Items.Add(dt1.Rows(i).Item("clientid"), 0)
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("clientname")))
                        .Items(.Items.Count - 1).SubItems.Add(dt1.Rows(i).Item("age"))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("sex")))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("mobile")))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("Last_Entry").ToString))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("upid")))
                    Next
                End With

                lstpatient.Visible = True
            Else
                ' A search with no match also clears txtclientid, so the client filter cannot keep
                ' an id for a name that no longer matches.
                lstpatient.Visible = False
                txtclientid.Clear()

            End If
        Else

            ' strcheck1 is still Nothing here and concatenates as an empty string, so an empty box
            ' or "--Select--" lists the first 20 clients with no filter.
            sql1 = "select clientid, clientname,age,sex, mobile,upid,(select edate from tblSalesInvoiceHeader b where a.clientid=b.clientid order by edate desc limit 1) Last_Entry from tblclient a  " & strcheck1 & "  order by clientname limit 20"
            daH.SelectCommand = New SQLiteCommand(sql1, con)
            daH.Fill(dt1)

            If dt1.Rows.Count > 0 Then

                With lstpatient
                    For i As Integer = 0 To dt1.Rows.Count - 1


                        .Items.Add(dt1.Rows(i).Item("clientid"), 0)
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("clientname")))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("age")))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("sex")))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("mobile")))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("Last_Entry").ToString))
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("upid")))
                    Next
                End With

                lstpatient.Visible = True
            Else
                lstpatient.Visible = False
                txtclientid.Clear()

            End If
        End If
    End Sub


    ''' <summary>
    ''' Enter copies the highlighted client's id and name into the text boxes.
    ''' </summary>
    Private Sub lstpatient_KeyDown(sender As Object, e As KeyEventArgs) Handles lstpatient.KeyDown
        If e.KeyCode = Keys.Enter Then
            If lstpatient.SelectedItems.Count <> 0 Then
                With lstpatient.SelectedItems(0)
                    txtclientid.Text = .Text
                    txtname.Text = .SubItems.Item(1).Text

                End With
                ' Setting txtname.Text runs txtname_TextChanged, which refills and shows the list
                ' again, so the list is hidden only after that assignment. The uppercased name
                ' still matches through LIKE, so txtclientid keeps the copied id.
                lstpatient.Visible = False
            End If
        End If
    End Sub


    ''' <summary>
    ''' A double-click does the same as Enter in lstpatient_KeyDown.
    ''' </summary>
    Private Sub lstpatient_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstpatient.MouseDoubleClick
        If lstpatient.SelectedItems.Count <> 0 Then
            With lstpatient.SelectedItems(0)
                txtclientid.Text = .Text
                txtname.Text = .SubItems.Item(1).Text

            End With
            lstpatient.Visible = False
        End If
    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs)

    End Sub
    Public Sub PP_filldetails_Invoice()

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub dgv1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellContentClick

    End Sub


    ''' <summary>
    ''' Doctor type-ahead with the same shape as the patient one, but it matches docname only. The
    ''' item text is docid, which lstdoctor_SelectedIndexChanged copies into txtdocid for the doctor
    ''' filter.
    ''' </summary>
    Private Sub txtdoctor_TextChanged(sender As Object, e As EventArgs) Handles txtdoctor.TextChanged
        Dim strcheck1 As String

        lstdoctor.Items.Clear()
        Dim dt1 As New DataTable
        Dim sql1 As String



        If txtdoctor.Text <> "" And txtdoctor.Text <> "--Select--" Then

            strcheck1 = "where docname LIKE @search"

            sql1 = "select [docid],[docname] from tbldoctor  " & strcheck1 & "  order by docname limit 20"
            daH.SelectCommand = New SQLiteCommand(sql1, con)
            daH.SelectCommand.Parameters.AddWithValue("@search", "%" & txtdoctor.Text.Trim & "%")
            daH.Fill(dt1)

            If dt1.Rows.Count > 0 Then
                With lstdoctor
                    For i As Integer = 0 To dt1.Rows.Count - 1


                        .Items.Add(dt1.Rows(i).Item("docid"), 0)
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("docname")))
                    Next
                End With

                lstdoctor.Visible = True

            Else
                lstdoctor.Visible = False
                ' Clearing txtdocid on no match keeps the doctor filter from using an id for a
                ' name that is no longer shown.
                txtdocid.Clear()

            End If
        Else

            ' As in the patient lookup, strcheck1 is Nothing here, so an empty box lists the first
            ' 20 doctors by name.
            sql1 = "select [docid],[docname] from tbldoctor " & strcheck1 & "  order by docname limit 20"
            daH.SelectCommand = New SQLiteCommand(sql1, con)
            daH.Fill(dt1)

            If dt1.Rows.Count > 0 Then
                With lstdoctor
                    For i As Integer = 0 To dt1.Rows.Count - 1


                        .Items.Add(dt1.Rows(i).Item("docid"), 0)
                        .Items(.Items.Count - 1).SubItems.Add(UCase(dt1.Rows(i).Item("docname")))
                    Next
                End With

                lstdoctor.Visible = True

            Else
                lstdoctor.Visible = False
                txtdocid.Clear()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Reacts to any selection change, so a single click or an arrow key picks a doctor, unlike the
    ''' patient list, which waits for Enter or a double-click. The count check skips the event
    ''' raised when the selection becomes empty.
    ''' </summary>
    Private Sub lstdoctor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstdoctor.SelectedIndexChanged
        If lstdoctor.SelectedItems.Count <> 0 Then
            With lstdoctor.SelectedItems(0)
                txtdocid.Text = .Text
                ' This assignment runs txtdoctor_TextChanged, which clears and refills lstdoctor.
                ' Its search finds the chosen doctor again, so txtdocid is kept. The list is
                ' hidden afterwards for the same reason as in the patient lookup.
                txtdoctor.Text = .SubItems.Item(1).Text

            End With
            lstdoctor.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' An empty cell compares as 0 under late binding, so a row at index 0 is set to 1 on its first
    ''' paint and left alone afterwards while it stays at that index.
    ''' </summary>
    Private Sub dgv1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles dgv1.RowPostPaint
        ' Setting a cell repaints it, so the number is set only when it differs.
        If e.RowIndex >= 0 AndAlso dgv1.Rows(e.RowIndex).Cells(2).Value <> e.RowIndex + 1 Then
            ' Sno is unbound, so the number is rewritten on paint from the displayed row
            ' order, and it restarts at 1 after sorting.
            dgv1.Rows(e.RowIndex).Cells(2).Value = e.RowIndex + 1
        End If
    End Sub


End Class
