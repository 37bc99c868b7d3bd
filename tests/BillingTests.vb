Imports System.Reflection
Imports Xunit
Imports dorlavan

' Billing and report entry (frmSalesInvoiceEntry, PatientEntry, docmastershort), logged in behind the licence.
Public Class BillingTests

    ''' <summary>
    ''' Shorthand for the project's default form instances, so each test reaches the same form
    ''' objects that the program's own menu and button handlers open and fill.
    ''' </summary>
    Private Shared ReadOnly Property Forms As dorlavan.My.MyProject.MyForms
        Get
            Return dorlavan.My.MyProject.Forms
        End Get
    End Property

    ' The program started on a fresh labdb.db, logged in as its first user behind the licence.
    Private Shared Function LoggedIn(Optional answer As DialogResult = DialogResult.OK) As Lab
        ' Each test builds its own Lab, disposed by the test's Using block, so no state from one
        ' test's session reaches the next; the optional answer lets a test preset the reply to the
        ' program's questions.
        Dim lab As New Lab(answer)
        lab.LogIn("admin", "admin")
        ' Emptied after login so that assertions on Seen cover only the messages the test's own
        ' steps bring up.
        lab.Boxes.Seen.Clear()
        Return lab
    End Function

    Private Shared Function Sql(query As String, ParamArray values() As Object) As Object
        Using cmd As New SQLite.SQLiteCommand(query, GlobalValues.con)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' What the user's key, link click, cell click or cell edit raises on a control.
    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' Calls the control's protected On... method whose parameter fits the argument's runtime
        ' type, which fires the attached handlers as the real input would; with no such method,
        ' GetMethod returns Nothing and the Invoke fails.
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Shared Sub Press(c As Control, key As Keys)
        ' A bare key with no modifiers, as the list and grid handlers receive it.
        Raise(c, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Private Shared Sub ClickLink(l As LinkLabel)
        ' Clicks the label's first link, which is what the form's handler is wired to receive.
        Raise(l, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(l.Links(0)))
    End Sub

    Private Shared Sub ClickCell(grid As DataGridView, col As Integer, row As Integer)
        ' The current cell is set before the event because handlers may read CurrentCell or
        ' CurrentRow rather than the event's indexes.
        grid.CurrentCell = grid(col, row)
        Raise(grid, "OnCellClick", New DataGridViewCellEventArgs(col, row))
    End Sub

    Private Shared Sub Pick(list As ListView)
        ' Both selection and focus are set on the first item, so a handler reading either
        ' SelectedItems or FocusedItem finds it; an empty list throws on Items(0), failing the
        ' test at the search that found nothing.
        list.Items(0).Selected = True
        list.FocusedItem = list.Items(0)
        Press(list, Keys.Enter)
    End Sub

    Private Shared Sub EditCell(grid As DataGridView, col As Integer, row As Integer, text As String)
        grid.CurrentCell = grid(col, row)
        ' BeginEdit(True) selects the existing text, and EndEdit commits the typed text through
        ' the grid's end-edit handlers, as finishing an edit by hand would; a cell that cannot
        ' enter edit mode leaves EditingControl as Nothing.
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.EndEdit()
    End Sub

    ' A test as the master would store it, with its parameter rows (name, default result, min, max, testcode).
    Private Shared Function AddTest(name As String, price As Integer, ParamArray rows()() As String) As Long
        ' The name fills both productname and heading, and hsn takes its first three letters, e.g.
        ' "HAEMOGLOBIN" gives "HAE"; a name shorter than three characters makes Substring throw.
        Sql("insert into tbltestheader (productname,type,price,hsn,heading,method,comment,newpage) values (@0,'PATHOLOGY',@1,@2,@0,'','','0')", name, price, name.Substring(0, 3))
        ' last_insert_rowid is per connection, so on the shared connection it is the header row
        ' just inserted.
        Dim id = CLng(Sql("select last_insert_rowid()"))
        For Each r In rows
            ' Each row maps r(0) to val1, r(1) to val3, r(2) and r(3) to min and max and r(4) to
            ' testcode, e.g. {"Haemoglobin", "", "12", "16", "hb"}; the other columns stay blank.
            Sql("insert into tbltestdetails (hid,val1,val2,val3,val4,val5,min,max,mf,testcode,indv_method) values (@0,@1,'',@2,'','',@3,@4,'',@5,'')", id, r(0), r(1), r(2), r(3), r(4))
        Next
        Return id
    End Function

    ' Opens billing from the Billing menu and bills a new patient, referred by DR. RAO, for the tests named.
    Private Shared Function Bill(ParamArray tests() As String) As frmSalesInvoiceEntry
        ' Inserted on every call, so one test billing twice would hold two DR. RAO rows.
        Sql("insert into tbldoctor (docname) values ('DR. RAO')")
        Forms.MDIParent1.BillingToolStripMenuItem.PerformClick()
        Dim f = Forms.frmSalesInvoiceEntry
        f.txtname.Text = "RAVI KUMAR"
        f.txtage.Text = "30"
        f.txtmobile.Text = "9800000001"
        f.txtaddress.Text = "MAIN ROAD"
        ' The doctor and test searches get partial, lower-case fragments, and Pick takes whatever
        ' comes first in each list; with no tests named, the bill has a patient and doctor only.
        f.txtdoctor.Text = "rao"
        Pick(f.lstdoctor)
        For Each t In tests
            f.txtproduct.Text = t
            Pick(f.lsttest)
        Next
        Return f
    End Function

    <Fact>
    Public Sub Invoice_NewPatientDoctorAndTwoTests_SavedWithTotalsAndLines()
        Using lab = LoggedIn()
            AddTest("HAEMOGLOBIN", 200)
            AddTest("BLOOD SUGAR", 350)
            ' "haemo" and "sugar" pick the two tests added above, so the bill totals 200 + 350 =
            ' 550.
            Dim f = Bill("haemo", "sugar")
            ' Enter in the test list with no test chosen adds nothing.
            Press(f.lsttest, Keys.Enter)
            ' At the size it was laid out for, not scaled up to a font it does not have.
            Assert.Equal(New Size(1340, 860), f.ClientSize)
            Dim id = f.txtid.Text
            ' The header stores real numbers, hence "550.0", while the text boxes checked below
            ' show "550"; the status starts as Pending.
            Assert.Equal("550.0|550.0|Pending", Sql("select subtotal || '|' || total || '|' || status from tblSalesInvoiceHeader where id=@0", id))
            Assert.Equal("HAEMOGLOBIN:200.0,BLOOD SUGAR:350.0", Sql("select group_concat(productname || ':' || price) from tblSalesInvoiceDetails where headerid=@0 order by id", id))
            ' The sex comes out as Male though the test never sets it, so it is the form's
            ' default.
            Assert.Equal("RAVI KUMAR/30/Male/9800000001", Sql("select clientname || '/' || age || '/' || sex || '/' || mobile from tblclient c, tblSalesInvoiceHeader h where h.clientid=c.clientid and h.id=@0", id))
            Assert.Equal("DR. RAO", Sql("select docname from tbldoctor d, tblSalesInvoiceHeader h where h.refby=d.docid and h.id=@0", id))
            Assert.Equal({"550", "550"}, {f.txtgtotal.Text, f.txtbalance.Text})
            Assert.Empty(lab.Boxes.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub Package_AddedWithItsMemberTests()
        Using lab = LoggedIn()
            Dim a = AddTest("HAEMOGLOBIN", 200)
            Dim b = AddTest("BLOOD SUGAR", 350)
            ' packtest holds the member tests' header ids joined by commas, e.g. "1,2" on a fresh
            ' database.
            Sql("insert into tblpackage (packname,packrate,packtest) values ('FEVER PANEL',450,@0)", a & "," & b)
            Dim f = Bill()
            ClickLink(f.LinkLabel5)
            f.cmbpackage.SelectedIndex = 0
            f.txtaddpack.PerformClick()
            Dim id = f.txtid.Text
            ' The package line carries the whole rate of 450 and each member test is added at 0,
            ' so the total is 450, not 450 + 550.
            Assert.Equal("FEVER PANEL:450.0,HAEMOGLOBIN:0.0,BLOOD SUGAR:0.0", Sql("select group_concat(productname || ':' || price) from tblSalesInvoiceDetails where headerid=@0 order by id", id))
            Assert.Equal(450.0, Sql("select total from tblSalesInvoiceHeader where id=@0", id))
            Assert.Equal(3, f.dgv.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Receipt_UpdatesThePaidAmount()
        Using lab = LoggedIn()
            AddTest("HAEMOGLOBIN", 200)
            Dim f = Bill("haemo")
            f.Button9.PerformClick()
            ' Before any payment the receipt amount is offered as the full balance of 200.
            Assert.Equal("200", f.txttamount.Text)
            f.txttamount.Text = "150"
            f.txttmode.Text = "Cash"
            f.Button8.PerformClick()
            Assert.Equal(150.0, Sql("select paidamount from tblSalesInvoiceHeader where id=@0", f.txtid.Text))
            ' Paying 150 of 200 leaves a balance of 50.
            Assert.Equal({"150", "50"}, {f.txtpaidamount_main.Text, f.txtbalance.Text})
            Assert.Equal({"Data Saved Successfully"}, lab.Boxes.Seen)
            ' The Yes answer is set before the cell click, so the question the click raises is
            ' answered Yes and the receipt in row 0 is taken back, restoring a paid amount of 0
            ' and a balance of 200.
            lab.Boxes.Answer = DialogResult.Yes
            ClickCell(f.dgvt, 1, 0)
            Assert.Equal(0.0, Sql("select paidamount from tblSalesInvoiceHeader where id=@0", f.txtid.Text))
            Assert.Equal({"0", "200"}, {f.txtpaidamount_main.Text, f.txtbalance.Text})
        End Using
    End Sub

    <Fact>
    Public Sub RateChange_StoresTheNewPriceAndTotals()
        Using lab = LoggedIn()
            AddTest("HAEMOGLOBIN", 200)
            AddTest("BLOOD SUGAR", 350)
            Dim f = Bill("haemo", "sugar")
            ' Column 7 of the first bill line is the cell that opens the price-change panel.
            Raise(f.dgv, "OnCellDoubleClick", New DataGridViewCellEventArgs(7, 0))
            Assert.True(f.gbpricechange.Visible)
            f.txtprice.Text = "250"
            f.btnchangerate.PerformClick()
            Dim id = f.txtid.Text
            Assert.Equal("250.0,350.0", Sql("select group_concat(price) from tblSalesInvoiceDetails where headerid=@0 order by id", id))
            ' After the change the totals are 250 + 350 = 600, both in the header and on screen.
            Assert.Equal("600.0|600.0", Sql("select subtotal || '|' || total from tblSalesInvoiceHeader where id=@0", id))
            Assert.Equal("600", f.txtgtotal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Report_SavedReopenedAndMarkedDone()
        ' Answering No means the question about printing all reports, asserted below, prints
        ' nothing.
        Using lab = LoggedIn(DialogResult.No)
            AddTest("HAEMOGLOBIN", 200, {"Haemoglobin", "", "12", "16", "hb"}, {"Remarks", "", "0", "0", "rem"})
            Dim f = Bill("haemo")
            ClickCell(f.dgv, 1, 0)
            ' Clicking a bill line loads its parameters into dgv2, where column 2 holds the
            ' parameter name and column 4 the result typed in.
            Assert.Equal({"1", "Haemoglobin"}, {f.txtrepno.Text, f.dgv2(2, 0).Value})
            EditCell(f.dgv2, 4, 0, "13.5")
            EditCell(f.dgv2, 4, 1, "fasting")
            f.btnnext.PerformClick()
            Assert.Equal({"Do You Want To Print All Reports?"}, lab.Boxes.Seen)
            ' Saving the report marks the bill line Done both in the database and in the bill
            ' grid.
            Assert.Equal("Done", Sql("select reporting from tblSalesInvoiceDetails where headerid=@0", f.txtid.Text))
            Assert.Equal("Haemoglobin:13.5,Remarks:fasting", Sql("select group_concat(val1 || ':' || val3) from tblreportdetails order by redid"))
            Assert.Equal("Done", f.dgv.Rows(0).Cells("reporting").Value)
            ' Clicking the same line again reloads the saved results rather than blank ones.
            ClickCell(f.dgv, 1, 0)
            Assert.Equal({"13.5", "fasting"}, {f.dgv2(4, 0).Value, f.dgv2(4, 1).Value})
        End Using
    End Sub

    <Fact>
    Public Sub Report_SaveAndNext_FromTheFirstOfTwoLines_SavesItAndOpensTheSecondLinesTests()
        Using lab = LoggedIn()
            ' Tests made through the product master form, not through AddTest, so this also covers
            ' tests stored as that form stores them.
            ProductMasterTests.NewTest(lab, "CBC", {"HAEMOGLOBIN", "17", "HB"}).Close()
            ProductMasterTests.NewTest(lab, "URINE", {"ALBUMIN", "0", "UALB"}).Close()
            Dim f = Bill("cbc", "urine")
            lab.Boxes.Seen.Clear()
            ClickCell(f.dgv, 1, 0)
            EditCell(f.dgv2, 4, 0, "13.5")
            f.btnnext.PerformClick()
            ' The join from report details to the bill line shows only the CBC line saved; the
            ' URINE line's report is opened, not saved.
            Assert.Equal("CBC:HAEMOGLOBIN:13.5", Sql("select group_concat(productname || ':' || val1 || ':' || val3) from tblreportdetails d, tblreportheader h, tblSalesInvoiceDetails l where d.reid=h.reid and h.billingid=l.id"))
            Assert.Equal({"ALBUMIN", "2"}, {f.dgv2(2, 0).Value, f.txtrepno.Text})
            ' The cursor is left on the first result cell of the newly opened report, ready for
            ' typing.
            Assert.Same(f.dgv2(4, 0), f.dgv2.CurrentCell)
            Assert.Empty(lab.Boxes.Seen)
        End Using
    End Sub

    ' Ranges by gender and age in days from the test's autorefrange form; a girl of 7 months (210 days),
    ' billed once as typed in and again chosen from the patient search, gets hers.
    <Fact>
    Public Sub AutoRanges_SavedAndTakenByAgeInDaysForAPatientFromTheSearch()
        Using lab = LoggedIn()
            ' Settings are reset before the ranges are entered, so a value kept from an earlier
            ' run does not change the result.
            dorlavan.My.Settings.autorefrange = 0
            Dim t = ProductMasterTests.NewTest(lab, "CBC", {"HAEMOGLOBIN", "17", "HB"})
            UtilityTests.Click(t.LinkLabel7)
            Dim a = Forms.autorefrange
            a.cmbtestcode.Text = "HAEMOGLOBIN"
            ' Four ranges: female 0–365 days, male 0–365, female 366–36500 and female 0–36500; a
            ' girl of 210 days falls in the first and the fourth, and the first's text is
            ' expected.
            For Each r In {({"Female", "0", "365", "10 - 14 g/dl"}), ({"Male", "0", "365", "11 - 15 g/dl"}), ({"Female", "366", "36500", "12 - 15 g/dl"}), ({"Female", "0", "36500", "none"})}
                a.cmbgender.Text = r(0)
                a.txtdaysfrom.Text = r(1)
                a.txtdaysto.Text = r(2)
                a.txtrr.Text = r(3)
                a.Button1.PerformClick()
            Next
            ClickCell(a.dgvrr, 0, 3)
            lab.Boxes.Seen.Clear()
            a.Button3.PerformClick()
            Assert.Equal({"Data Saved."}, lab.Boxes.Seen)
            a.Close()
            t.Close()

            Sql("insert into tbldoctor (docname) values ('DR. RAO')")
            Forms.MDIParent1.BillingToolStripMenuItem.PerformClick()
            Dim f = Forms.frmSalesInvoiceEntry
            For Each name In {"BABY SITA", "baby"}
                ' Each pass starts a new bill, so the second patient is chosen on an empty form.
                f.btnnew.PerformClick()
                f.txtname.Text = name
                If name = "baby" Then
                    ' The search for "baby" finds the patient saved on the first pass, BABY SITA,
                    ' with her sex and age.
                    Pick(f.lstpatient)
                Else
                    f.cmbsex.Text = "Female"
                    f.cmbdmy.Text = "Months"
                    f.txtage.Text = "7"
                End If
                f.txtdoctor.Text = "rao"
                Pick(f.lstdoctor)
                f.txtproduct.Text = "cbc"
                Pick(f.lsttest)
                ClickCell(f.dgv, 1, 0)
                Assert.Equal("10 - 14 g/dl", f.dgv2(6, 0).Value)
            Next
            ' The second pass reuses the stored patient, so only one client row exists.
            Assert.Equal(1L, Sql("select count(*) from tblclient"))
        End Using
    End Sub

    <Fact>
    Public Sub Report_LipidFormulas_DeriveLdlAndVldl()
        Using lab = LoggedIn()
            ' Rows in order: 0 cholesterol, 1 triglycerides, 2 HDL, 3 LDL, 4 VLDL; the test codes
            ' are what the derivations key on.
            AddTest("LIPID PROFILE", 500, {"Cholesterol", "", "0", "200", "totcho"}, {"Triglycerides", "", "0", "150", "trigly"},
                    {"HDL", "", "0", "60", "hdlcho"}, {"LDL", "", "0", "100", "ldlcho"}, {"VLDL", "", "0", "30", "vldl"})
            Dim f = Bill("lipid")
            ClickCell(f.dgv, 1, 0)
            ' Derived from the triglycerides while the other results are still blank.
            EditCell(f.dgv2, 4, 1, "150")
            ' VLDL is triglycerides divided by 5: 150 / 5 = 30.
            Assert.Equal("30", CStr(f.dgv2(4, 4).Value))
            EditCell(f.dgv2, 4, 0, "200")
            EditCell(f.dgv2, 4, 2, "50")
            ' LDL is cholesterol minus HDL minus VLDL: 200 − 50 − 30 = 120, while VLDL stays 30.
            Assert.Equal({"120", "30"}, {CStr(f.dgv2(4, 3).Value), CStr(f.dgv2(4, 4).Value)})
        End Using
    End Sub

    <Fact>
    Public Sub Report_NonNumericResult_IsRefused()
        Using lab = LoggedIn()
            AddTest("HAEMOGLOBIN", 200, {"Haemoglobin", "", "12", "16", "hb"})
            Dim f = Bill("haemo")
            ClickCell(f.dgv, 1, 0)
            EditCell(f.dgv2, 4, 0, "high")
            f.btnnext.PerformClick()
            Assert.StartsWith("Invalid value entered in Haemoglobin field.", lab.Boxes.Seen.Single)
            ' The refused value saves nothing: no report header, and the line stays Pending.
            Assert.Equal(0L, Sql("select count(*) from tblreportheader"))
            Assert.Equal("Pending", Sql("select reporting from tblSalesInvoiceDetails"))
            ' A save the database refuses leaves the report on screen.
            EditCell(f.dgv2, 4, 0, "13.5")
            ' The trigger makes every insert into tblreportdetails fail, standing in for a
            ' database that refuses the save.
            Sql("create trigger refused before insert on tblreportdetails begin select raise(abort, 'disk full'); end")
            f.btnnext.PerformClick()
            Assert.StartsWith("Data Not Saved.", lab.Boxes.Seen.Last)
            ' After the failure the form still shows the same bill line and the typed result, so
            ' nothing on screen was lost.
            Assert.Equal({f.dgv(4, 0).Value.ToString, "13.5"}, {f.txtbillingid.Text, f.dgv2(4, 0).Value})
        End Using
    End Sub

    ' The last result is typed, then Enter saves the report and goes on to the next line, a package's, which has no tests.
    <Fact>
    Public Sub Report_EnterOnTheLastResult_SavesAndGoesOnToAPackageLine()
        Using lab = LoggedIn()
            Dim a = AddTest("HAEMOGLOBIN", 200, {"Haemoglobin", "", "12", "16", "hb"}, {"Remarks", "", "0", "0", "rem"})
            Sql("insert into tblpackage (packname,packrate,packtest) values ('FEVER PANEL',450,@0)", a)
            Dim f = Bill("haemo")
            ClickLink(f.LinkLabel5)
            f.cmbpackage.SelectedIndex = 0
            f.txtaddpack.PerformClick()
            ClickCell(f.dgv, 1, 0)
            EditCell(f.dgv2, 4, 0, "13.5")
            f.dgv2.CurrentCell = f.dgv2(4, 1)
            ' A key other than Enter in the last result cell must not save.
            Raise(f.dgv2, "OnKeyPress", New KeyPressEventArgs("f"c))
            Assert.Equal(0L, Sql("select count(*) from tblreportheader"))
            EditCell(f.dgv2, 4, 1, "fasting")
            ' Enter on the last cell, after the result is typed, triggers the save and the move to
            ' the next line.
            Raise(f.dgv2, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
            Assert.Equal("Haemoglobin:13.5,Remarks:fasting", Sql("select group_concat(val1 || ':' || val3) from tblreportdetails order by redid"))
            Assert.Equal("FEVER PANEL", f.dgv.CurrentRow.Cells("productname").Value)
            Assert.Equal(0, f.dgv2.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub NewDoctor_AddedAndFoundByTheDoctorSearch()
        Using lab = LoggedIn()
            ' The dashboard's F1 button opens billing, as the Billing menu does.
            Forms.frmBG.F1.PerformClick()
            Dim f = Forms.frmSalesInvoiceEntry
            f.txtdoctor.Text = "DR. MEHTA"
            ' The new-doctor form opens with the name already typed in the bill's doctor box.
            ClickLink(f.LinkLabel13)
            Assert.Equal("DR. MEHTA", Forms.docmastershort.txtname.Text)
            Forms.docmastershort.btnsave.PerformClick()
            f.txtdoctor.Text = "meh"
            Pick(f.lstdoctor)
            Assert.Equal("DR. MEHTA", f.txtdoctor.Text)
            ' The picked doctor's id is the one stored on saving, so the bill refers to the new
            ' row.
            Assert.Equal(CStr(Sql("select docid from tbldoctor where docname='DR. MEHTA'")), f.txtdocid.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Patient_EditedFromTheBill_AndFoundByTheNextBill()
        Using lab = LoggedIn()
            AddTest("HAEMOGLOBIN", 200)
            Dim f = Bill("haemo")
            ' The link opens the patient form loaded with this bill's patient.
            ClickLink(f.LinkLabel1)
            Dim p = Forms.PatientEntry
            Assert.Equal({"RAVI KUMAR", "30", "Male"}, {p.txtname.Text, p.txtage.Text, p.cmbsex.Text})
            p.txtmobile.Text = "9800000002"
            p.txtage.Text = "31"
            p.btnsave.PerformClick()
            ' Saving updates the existing client row rather than adding one, so the group holds a
            ' single patient.
            Assert.Equal("RAVI KUMAR/31/9800000002", Sql("select group_concat(clientname || '/' || age || '/' || mobile) from tblclient"))
            f.btnnew.PerformClick()
            f.txtname.Text = "ravi"
            Pick(f.lstpatient)
            ' The next bill's search finds the edited details, not the ones first billed.
            Assert.Equal({"9800000002", "31", "Male"}, {f.txtmobile.Text, f.txtage.Text, f.cmbsex.Text})
        End Using
    End Sub

    ' A patient stored without a mobile number is listed, found by name and kept when picked.
    <Fact>
    Public Sub Patient_WithoutAMobile_IsListedFoundAndKept()
        Using lab = LoggedIn()
            Sql("insert into tblclient (upid,clientname,age,sex,mobile) values ('U1','GOPAL','50','Male',NULL)")
            Forms.frmBG.F1.PerformClick()
            Dim f = Forms.frmSalesInvoiceEntry
            ' Setting the box to "x" first makes clearing it a real text change, so the change
            ' handler runs and lists every patient.
            f.txtname.Text = "x"
            f.txtname.Text = ""
            Assert.Equal("GOPAL", f.lstpatient.Items(0).SubItems(1).Text)
            f.txtname.Text = "gopal"
            Pick(f.lstpatient)
            ' On a fresh database the inserted patient is the first client row, id 1.
            Assert.Equal("1", f.txtclientid.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Patient_NewFromTheDashboard_IsSaved()
        Using lab = LoggedIn()
            ' The dashboard's f10 button opens the patient form on its own, outside any bill.
            Forms.frmBG.f10.PerformClick()
            Dim p = Forms.PatientEntry
            p.cmbtitle.Text = "MRS."
            p.txtname.Text = "SITA DEVI"
            p.cmbsex.Text = "Female"
            p.txtage.Text = "42"
            p.txtmobile.Text = "9800000003"
            p.btnsave.PerformClick()
            ' The dmy unit is stored as Years though the test never sets it, so it is the form's
            ' default.
            Assert.Equal("MRS./SITA DEVI/Female/42/Years/9800000003", Sql("select title || '/' || clientname || '/' || sex || '/' || age || '/' || dmy || '/' || mobile from tblclient"))
            Assert.Equal({"Data Saved Successfully"}, lab.Boxes.Seen)
        End Using
    End Sub
End Class
