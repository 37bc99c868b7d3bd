Imports Xunit
Imports dorlavan
Imports Program = dorlavan.My.MyProject

Public Class ReportTests

    ' Two invoices of today by admin: 1, Ravi's (doctor Shah, paid 100 of 300), two lines reported and
    ' a third pending; 2, Sita's (doctor Rao, paid in full), its line reported. The lab's name is on frmBG, as get_firm sets it.
    Private Shared Sub TwoInvoices()
        Lab.Scalar("INSERT INTO tbldoctor (docname) VALUES ('Shah'), ('Rao');" &
                   "INSERT INTO tblclient (upid, clientname, age, sex, mobile) VALUES ('U1', 'Ravi', '40', 'Male', '111'), ('U2', 'Sita', '30', 'Female', '222');" &
                   "INSERT INTO tblSalesInvoiceHeader (invno, clientid, edate, subtotal, othercharges, discount, total, paidamount, due, userid, hosgroup, refby) VALUES " &
                   "('1', 1, strftime('%Y-%m-%d %H:%M', 'now', 'localtime'), 300, 0, 0, 300, 100, 200, 1, 0, 1), ('2', 2, strftime('%Y-%m-%d %H:%M', 'now', 'localtime'), 150, 0, 0, 150, 150, 0, 1, 0, 2);" &
                   "INSERT INTO tblSalesInvoiceDetails (headerid, productid, productname, price, amount, reporting) VALUES " &
                   "(1, 1, 'CBC', 100, 100, 'Done'), (1, 2, 'SUGAR', 120, 120, 'Done'), (1, 3, 'LIPID', 80, 80, 'Pending'), (2, 2, 'SUGAR', 150, 150, 'Done');" &
                   "INSERT INTO tblreportheader (billingid, userid, repno, heading, newpage) VALUES (1, 1, 1, 'HAEMATOLOGY', 0), (2, 1, 2, 'BIOCHEMISTRY', 0), (4, 1, 3, 'BIOCHEMISTRY', 0);" &
                   "INSERT INTO tblreportdetails (reid, val1, val3, val4, val5) VALUES (1, 'Haemoglobin', '13.5', 'g/dL', '12-16'), (1, 'WBC', '7000', '/cumm', '4000-11000'), (2, 'Fasting sugar', '92', 'mg/dL', '70-110'), (3, 'Fasting sugar', '150', 'mg/dL', '70-110')")
        Program.Forms.frmBG.lbllabname.Text = "City Lab"
    End Sub

    ' The rows the viewer shows, as the user reads them.
    Private Shared Function Shown(column As String) As String()
        Dim grid = Program.Forms.Print.crv.Controls.OfType(Of DataGridView).Single
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(column).Value.ToString).ToArray
    End Function

    <Fact>
    Public Sub TestReport_OfTwoBillingIds_ShowsTheirResultRows()
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            TwoInvoices()
            Dim p = Program.Forms.Print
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
            Assert.Equal("No printer here: would print cbc_dc with 3 rows.", lab.Boxes.Seen.Last)
            p.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Invoice_ShowsItsLinesAndAmounts()
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            TwoInvoices()
            Dim p = Program.Forms.Print
            p.PP_filldetails_Invoice("1")
            p.TextBox1.Text = "1"
            p.Show()
            Assert.Equal({"CBC", "SUGAR", "LIPID"}, Shown("productname"))
            Assert.Equal({"100", "120", "80"}, Shown("amount"))
            Assert.All(Shown("total"), Sub(v) Assert.Equal("300", v))
            Assert.All(Shown("due"), Sub(v) Assert.Equal("200", v))
            p.Close()
        End Using
    End Sub
End Class
