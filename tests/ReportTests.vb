Imports Xunit
Imports dorlavan
Imports Program = dorlavan.My.MyProject

' The invoice list (frmSalesInvoiceMaster) and the Print form, logged in behind the licence.
Public Class ReportTests

    ' Two invoices of today by admin: 1, Ravi's (doctor Shah, paid 100 of 300), two lines reported and
    ' a third pending; 2, Sita's (doctor Rao, paid in full), its line reported. The lab's name is on
    ' frmBG, as get_firm sets it.
    Private Shared Function LoggedIn(Optional answer As DialogResult = DialogResult.OK) As Lab
        ' The answer is the one the message boxes give, e.g. Yes for the delete confirmation.
        Dim lab As New Lab(answer)
        lab.LogIn("admin", "admin")
        ' The login's own messages are cleared so each test checks only what it causes.
        lab.Boxes.Seen.Clear()
        Lab.Scalar("INSERT INTO tbldoctor (docname) VALUES ('Shah'), ('Rao');" &
                   "INSERT INTO tblclient (upid, clientname, age, dmy, sex, mobile, adress) VALUES ('U1', 'Ravi', '40', 'Y', 'Male', '111', ''), ('U2', 'Sita', '30', 'Y', 'Female', '222', '');" &
                   "INSERT INTO tblSalesInvoiceHeader (invno, clientid, edate, ddate, disper, othercharges, paidamount, paymenttype, remarks, subtotal, discount, total, balance, status, due, updatedate, userid, hosgroup, refby) VALUES " &
                   "('1', 1, strftime('%Y-%m-%d %H:%M', 'now', 'localtime'), '', 0, 0, 100, 'Cash', '', 300, 0, 300, 0, 'Pending', 200, '', 1, 0, 1)," &
                   "('2', 2, strftime('%Y-%m-%d %H:%M', 'now', 'localtime'), '', 0, 0, 150, 'Cash', '', 150, 0, 150, 0, 'Pending', 0, '', 1, 0, 2);" &
                   "INSERT INTO tblSalesInvoiceDetails (headerid, productid, productname, description, unit, qty, price, amount, reporting) VALUES " &
                   "(1, 1, 'CBC', '', '', 0, 100, 100, 'Done'), (1, 2, 'SUGAR', '', '', 0, 120, 120, 'Done'), (1, 3, 'LIPID', '', '', 0, 80, 80, 'Pending'), (2, 2, 'SUGAR', '', '', 0, 150, 150, 'Done');" &
                   "INSERT INTO tblreportheader (billingid, userid, repno, heading, newpage) VALUES (1, 1, 1, 'HAEMATOLOGY', 0), (2, 1, 2, 'BIOCHEMISTRY', 0), (4, 1, 3, 'BIOCHEMISTRY', 0);" &
                   "INSERT INTO tblreportdetails (reid, val1, val3, val4, val5) VALUES (1, 'Haemoglobin', '13.5', 'g/dL', '12-16'), (1, 'WBC', '7000', '/cumm', '4000-11000'), (2, 'Fasting sugar', '92', 'mg/dL', '70-110'), (3, 'Fasting sugar', '150', 'mg/dL', '70-110')")
        ' Set after seeding so that the report's labname column can be checked against a known
        ' value.
        Program.Forms.frmBG.lbllabname.Text = "City Lab"
        Return lab
    End Function

    ' The rows the viewer shows, as the user reads them.
    Private Shared Function Shown(column As String) As String()
        ' The viewer is expected to hold exactly one grid, and Single throws otherwise; a null
        ' cell would throw at ToString.
        Dim grid = Program.Forms.Print.crv.Controls.OfType(Of DataGridView).Single
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(column).Value.ToString).ToArray
    End Function

    ' The invoice list from the dashboard's Bill List button, with the Ref No. of each row shown.
    Private Shared Function BillList() As frmSalesInvoiceMaster
        ' F3 opens the invoice list, which loads today's invoices.
        Program.Forms.frmBG.F3.PerformClick()
        Return Program.Forms.frmSalesInvoiceMaster
    End Function

    Private Shared Function Listed(f As frmSalesInvoiceMaster) As String()
        ' When nothing matches, the grid is hidden, so an empty array is returned and a search
        ' with no result compares as empty.
        If Not f.dgv1.Visible Then Return {}
        Return f.dgv1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Ref No.").Value.ToString).ToArray
    End Function

    ' A user's click on a cell: the pointer goes there first, and the program goes on after it.
    Private Shared Sub ClickCell(grid As DataGridView, col As Integer, row As Integer)
        ' The pointer is placed 5 px inside the cell's top-left corner; the pumps let the form
        ' handle that move before the click and handle what the click opens after it.
        Cursor.Position = grid.PointToScreen(grid.GetCellDisplayRectangle(col, row, False).Location + New Size(5, 5))
        Lab.Pump(300)
        grid.CurrentCell = grid(col, row)
        grid.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(col, row)})
        Lab.Pump(300)
    End Sub

    <Fact>
    Public Sub List_FilteredByDatesAndByDoctor()
        Using lab = LoggedIn()
            ' This third invoice is dated ten days back, with 500 total and nothing paid, so the
            ' default list of today leaves it out.
            Lab.Scalar("INSERT INTO tblSalesInvoiceHeader (invno, clientid, edate, paidamount, total, userid, hosgroup, refby) VALUES ('3', 1, strftime('%Y-%m-%d %H:%M', 'now', '-10 days', 'localtime'), 0, 500, 1, 0, 1)")
            Dim f = BillList()
            Application.DoEvents()
            ' Newest first. Totals are 300+150=450, paid 100+150=250 and balance 450-250=200.
            Assert.Equal({"2", "1"}, Listed(f))
            Assert.Equal({1, 2}, f.dgv1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Sno").Value))
            Assert.Equal({"450", "250", "200"}, {f.lbltotal.Text, f.lblpaid.Text, f.lblbal.Text})
            ' Typed text fills the doctor list, and choosing its first item writes the name in
            ' capitals.
            f.txtdoctor.Text = "sha"
            f.lstdoctor.Items(0).Selected = True
            Assert.Equal("SHAH", f.txtdoctor.Text)
            ' CheckBox4 turns the doctor filter on; with the start date moved back ten days, the
            ' list is invoices 1 and 3 with 300+500=800 total, 100 paid and 700 balance.
            f.CheckBox4.Checked = True
            f.btnSearch.PerformClick()
            Assert.Equal({"1"}, Listed(f))
            f.dtp1.Value = Date.Today.AddDays(-10)
            f.btnSearch.PerformClick()
            Assert.Equal({"1", "3"}, Listed(f))
            Assert.Equal({"800", "100", "700"}, {f.lbltotal.Text, f.lblpaid.Text, f.lblbal.Text})
        End Using
    End Sub

    <Fact>
    Public Sub List_FilteredByAPatientFoundBySearch_AmongPatientsWithoutInvoices()
        Using lab = LoggedIn()
            ' A third patient who has no invoice, so the search lists two names while the invoice
            ' filter still yields one.
            Lab.Scalar("INSERT INTO tblclient (upid, clientname, age, sex, mobile) VALUES ('U3', 'Sitaram', '50', 'Male', '333')")
            Dim f = BillList()
            f.txtname.Text = "sita"
            Assert.Equal({"SITA", "SITARAM"}, f.lstpatient.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
            f.lstpatient.Items(0).Selected = True
            ' OnKeyDown is protected; Enter on the selected item takes that patient's id and name
            ' into the boxes.
            f.lstpatient.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.lstpatient, {New KeyEventArgs(Keys.Enter)})
            Assert.Equal({"2", "SITA"}, {f.txtclientid.Text, f.txtname.Text})
            ' CheckBox3 turns the patient filter on.
            f.CheckBox3.Checked = True
            f.btnSearch.PerformClick()
            Assert.Equal({"2"}, Listed(f))
        End Using
    End Sub

    <Fact>
    Public Sub List_OpensOneInvoiceThenAnotherInTheEntryForm()
        Using lab = LoggedIn()
            Dim f = BillList()
            ' Row 1 of the newest-first list is invoice 1; column 0 opens it in the entry form
            ' with its three lines.
            ClickCell(f.dgv1, 0, 1)
            Dim entry = Program.Forms.frmSalesInvoiceEntry
            Assert.True(entry.Visible)
            Assert.Equal({"1", "Ravi", "Shah"}, {entry.txtid.Text, entry.txtname.Text, entry.txtdoctor.Text})
            Assert.Equal(3, entry.dgv.Rows.Count)
            ' The entry form covers the list: the user brings the list to the front again (Ctrl+F6).
            f.Activate()
            ClickCell(f.dgv1, 0, 0)
            entry = Program.Forms.frmSalesInvoiceEntry
            Assert.Equal({"2", "Sita", "Rao"}, {entry.txtid.Text, entry.txtname.Text, entry.txtdoctor.Text})
        End Using
    End Sub

    <Fact>
    Public Sub List_DeletesAnInvoiceWithItsLines()
        Using lab = LoggedIn(DialogResult.Yes)
            Dim f = BillList()
            ' Column 1 is the delete cell; the Yes answer confirms, and invoice 1 goes along with
            ' all three of its lines.
            ClickCell(f.dgv1, 1, 1)
            Assert.Equal({"Do You Want To Delete Data Permanently ?", "Data Deleted Successfully"}, lab.Boxes.Seen)
            Assert.Equal("2", Lab.Scalar("SELECT group_concat(id) FROM tblSalesInvoiceHeader"))
            Assert.Equal("2", Lab.Scalar("SELECT group_concat(headerid) FROM tblSalesInvoiceDetails"))
            Assert.Equal({"2"}, Listed(f))
        End Using
    End Sub

    <Fact>
    Public Sub ListReport_ShowsTheListedInvoices()
        Using lab = LoggedIn(DialogResult.Yes)
            ' Button3 opens the Print form for the listed invoices, with its print buttons hidden.
            BillList().Button3.PerformClick()
            Dim p = Program.Forms.Print
            Assert.True(p.Visible)
            Assert.False(p.Button1.Visible Or p.btnprint.Visible)
            Assert.Equal({"1", "2"}, Shown("invno"))
            Assert.Equal({"Ravi", "Sita"}, Shown("clientname"))
            ' Each invoice's lines are joined as name - reporting status with "; " between them.
            Assert.Equal({"CBC - Done; SUGAR - Done; LIPID - Pending", "SUGAR - Done"}, Shown("Test Name"))
        End Using
    End Sub

    <Fact>
    Public Sub TestReport_OfTwoBillingIds_ShowsTheirResultRows()
        Using lab = LoggedIn()
            Dim p = Program.Forms.Print
            ' The report name and billing ids are set before Show, which builds the rows from
            ' them.
            p.txtactivereport.Text = "cbc_dc"
            p.txtbillingid.Text = "2,1,0"
            p.Show()
            Assert.Equal({"Haemoglobin", "WBC", "Fasting sugar"}, Shown("val1"))
            Assert.Equal({"13.5", "7000", "92"}, Shown("val3"))
            Assert.Equal({"HAEMATOLOGY", "HAEMATOLOGY", "BIOCHEMISTRY"}, Shown("heading"))
            Assert.All(Shown("clientname"), Sub(v) Assert.Equal("Ravi", v))
            Assert.All(Shown("docname"), Sub(v) Assert.Equal("Shah", v))
            Assert.All(Shown("labname"), Sub(v) Assert.Equal("City Lab", v))
            p.btnprint.PerformClick()
            ' In this run the print button reports the report name and its three rows in a message
            ' box.
            Assert.Equal({"No printer here: would print cbc_dc with 3 rows."}, lab.Boxes.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub Invoice_ShowsItsLinesAndAmounts()
        Using lab = LoggedIn()
            Dim entry = Program.Forms.frmSalesInvoiceEntry
            entry.Show()
            ' Loads invoice 1 into the entry form before Button4 opens its printout.
            entry.PP_Filldetails("1")
            entry.Button4.PerformClick()
            Assert.Equal("1", Program.Forms.Print.TextBox1.Text)
            Assert.Equal({"CBC", "SUGAR", "LIPID"}, Shown("productname"))
            Assert.Equal({"100", "120", "80"}, Shown("amount"))
            ' Invoice totals repeat on each line's row.
            Assert.All(Shown("total"), Sub(v) Assert.Equal("300", v))
            Assert.All(Shown("due"), Sub(v) Assert.Equal("200", v))
        End Using
    End Sub
End Class
