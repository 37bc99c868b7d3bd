Imports System.Data.SQLite
Imports System.Reflection
Imports Xunit

' The test master of dorlavan (jobs D9 to D13), logged in as admin behind the licence and opened
' from the dashboard's buttons as the user opens them.
Public Class ProductMasterTests

    ''' <summary>
    ''' MyForms hands out one default instance per form type until that form is closed, so
    ''' Forms.frmProductEntry and Forms.frmProductMaster return the very form the dashboard button
    ''' just opened, and the tests read its controls directly.
    ''' </summary>
    Private Shared ReadOnly Forms As dorlavan.My.MyProject.MyForms = dorlavan.My.MyProject.Forms

    ' A grid raises CellClick for a mouse click on a cell (the test master's grids act on it).
    Private Shared Sub ClickCell(grid As DataGridView, column As Integer, row As Integer)
        ' OnCellClick is protected, so it is found by reflection with Instance and NonPublic;
        ' invoking it runs the grid's CellClick handlers on this thread before Invoke returns,
        ' with no mouse needed.
        Dim raise = GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic)
        raise.Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ' A row is chosen by clicking one of its cells.
    Private Shared Sub SelectRow(grid As DataGridView, row As Integer)
        ' ClearSelection comes first so that only the row chosen here is selected; the move links
        ' then act on it, e.g. in the edit test rows CHOLESTEROL, HDL, LDL become LDL,
        ' CHOLESTEROL, HDL after LDL is moved up and then CHOLESTEROL is moved down.
        grid.ClearSelection()
        grid.CurrentCell = grid.Rows(row).Cells("val1")
        grid.CurrentCell.Selected = True
    End Sub

    ''' <summary>
    ''' Reads straight from the lab's SQLite file on a connection of its own, so the checks see what
    ''' the form wrote and not what its grids hold; Fill opens and closes the connection, and Using
    ''' disposes both objects.
    ''' </summary>
    Private Shared Function Rows(sql As String) As DataTable
        Dim dt As New DataTable
        Using c As New SQLiteConnection("Data Source=" & Lab.Db & ";Version=3;"), da As New SQLiteDataAdapter(sql, c)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ' Test Entry from the dashboard: category, name and rate typed, each parameter typed into the
    ' boxes above the grid and added, the grid's starting blank row deleted, then Save.
    Friend Shared Function NewTest(lab As Lab, name As String, ParamArray parameters As String()()) As dorlavan.frmProductEntry
        ' f8 on the dashboard opens the test entry form; after a save the form stays open, so a
        ' second NewTest in one test needs the first form closed for a fresh load.
        Forms.frmBG.f8.PerformClick()
        Dim f = Forms.frmProductEntry
        ' Loaded once: one blank row to start with.
        Assert.Equal(1, f.dgv.Rows.Count)
        ' The category is chosen by its text; the header row stores it as type 1, as the first
        ' test shows.
        f.cmbtype.Text = "GENERAL"
        f.txtname.Text = name
        f.txtprice.Text = "250"
        f.txtheading.Text = name & " REPORT"
        ' Each parameter is a triple of name, max and testcode; an empty testcode is left for the
        ' save to fill in.
        For Each p In parameters
            f.txtval1.Text = p(0)
            f.txtval7.Text = p(1)
            f.txttestcode.Text = p(2)
            f.btnadd.PerformClick()
        Next
        ' Column 1 of a row is the cell whose click removes that row; on a fresh form row 0 is the
        ' blank starting row, which leaves only the added parameters.
        ClickCell(f.dgv, 1, 0)
        ' Earlier message boxes are cleared so the tests compare only what Save showed.
        lab.Boxes.Seen.Clear()
        f.btnsave.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub NewTest_SavedWithTwoParameters()
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            ' The second parameter has a comma in its max and no testcode, the two inputs Save
            ' rewrites.
            Dim f = NewTest(lab, "LIPID PROFILE", {"CHOLESTEROL", "200", "CHOL"}, {"HDL", "1,000", ""})

            Assert.Equal({"Data Saved."}, lab.Boxes.Seen)
            Dim h = Rows("select testid,productname,type,price,heading from tbltestheader")
            Assert.Equal(1, h.Rows.Count)
            Assert.Equal(f.txtid.Text, h.Rows(0)("testid").ToString)
            Assert.Equal({"LIPID PROFILE", "1", "250", "LIPID PROFILE REPORT"}, {h.Rows(0)("productname"), h.Rows(0)("type"), h.Rows(0)("price").ToString, h.Rows(0)("heading")})
            ' Ordered by did so the detail rows come back in the order the parameters were added.
            Dim d = Rows("select hid,val1,max,testcode from tbltestdetails order by did")
            Assert.Equal(2, d.Rows.Count)
            Assert.Equal({f.txtid.Text, "CHOLESTEROL", "200", "CHOL"}, {d.Rows(0)("hid").ToString, d.Rows(0)("val1"), d.Rows(0)("max"), d.Rows(0)("testcode")})
            ' The comma is taken out of max, and a parameter without a testcode gets six random digits.
            Assert.Equal({"HDL", "1000"}, {d.Rows(1)("val1"), d.Rows(1)("max")})
            ' Six digits with no leading zero, so the generated code is between 100000 and 999999.
            Assert.Matches("^[1-9][0-9]{5}$", d.Rows(1)("testcode").ToString)
        End Using
    End Sub

    <Fact>
    Public Sub SavedTest_EditedWithRowsMovedAndOneRemoved()
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            Dim f = NewTest(lab, "LIPID PROFILE", {"CHOLESTEROL", "200", "CHOL"}, {"HDL", "60", "HDL"}, {"LDL", "130", "LDL"})
            ' The id is kept to show that the second save updates the same test rather than adding
            ' one.
            Dim id = f.txtid.Text

            f.txtname.Text = "LIPIDS"
            SelectRow(f.dgv, 2)
            UtilityTests.Click(f.LinkLabel2)
            SelectRow(f.dgv, 0)
            UtilityTests.Click(f.LinkLabel3)
            Assert.Equal({"LDL", "CHOLESTEROL", "HDL"}, From r As DataGridViewRow In f.dgv.Rows Select r.Cells("val1").Value)
            ' After the moves, row 1 holds CHOLESTEROL, so its removal leaves LDL then HDL.
            ClickCell(f.dgv, 1, 1)
            lab.Boxes.Seen.Clear()
            f.btnsave.PerformClick()

            Assert.Equal({"Data Saved."}, lab.Boxes.Seen)
            Assert.Equal(id, f.txtid.Text)
            Assert.Equal("LIPIDS", Lab.Scalar("select group_concat(productname) from tbltestheader"))
            ' Both remaining detail rows carry the same header id and keep the new order; the
            ' removed parameter has no row left.
            Assert.Equal(id & ":LDL," & id & ":HDL", Lab.Scalar("select group_concat(hid || ':' || val1) from (select * from tbltestdetails order by did)"))
        End Using
    End Sub

    ''' <summary>
    ''' With the blank row removed, the grid is empty and both move links must leave it so without
    ''' an error.
    ''' </summary>
    <Fact>
    Public Sub UpAndDown_WithNoParameterRows_DoNothing()
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            Forms.frmBG.f8.PerformClick()
            Dim f = Forms.frmProductEntry
            ClickCell(f.dgv, 1, 0)
            UtilityTests.Click(f.LinkLabel3)
            UtilityTests.Click(f.LinkLabel2)
            Assert.Equal(0, f.dgv.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub NonNumericMax_IsRefusedWithNothingWritten()
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            Dim f = NewTest(lab, "SUGAR", {"FASTING", "110", "FBS"}, {"RANDOM", "abc", "RBS"})

            Assert.StartsWith("Invalid value entered in RANDOM field.", lab.Boxes.Seen.Single)
            Assert.Equal("", f.txtid.Text)
            ' SQLite counts come back as 64-bit integers, hence 0L; the sum shows neither table
            ' has a row.
            Assert.Equal(0L, Lab.Scalar("select (select count(*) from tbltestheader) + (select count(*) from tbltestdetails)"))
        End Using
    End Sub

    ''' <summary>
    ''' LinkLabel4 opens the suggestion box; the parameter is picked by name, yet the saved row
    ''' holds its testcode UALB, and the ticked check box is stored as 1.
    ''' </summary>
    <Fact>
    Public Sub Suggestions_SavedAndReloaded()
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            Dim f = NewTest(lab, "URINE", {"COLOUR", "0", "UCOL"}, {"ALBUMIN", "0", "UALB"})

            UtilityTests.Click(f.LinkLabel4)
            Assert.True(f.GroupBox3.Visible)
            f.cmbtcode.Text = "ALBUMIN"
            f.txtsc.Text = "N"
            f.txtsuggestion.Text = "NIL"
            f.CheckBox1.Checked = True
            f.btnadd_billing.PerformClick()
            lab.Boxes.Seen.Clear()
            f.Button2.PerformClick()

            Assert.StartsWith("Data Saved..,", lab.Boxes.Seen.Single)
            Assert.Equal("NIL|UALB|N|" & f.txtid.Text & "|1", Lab.Scalar("select suname || '|' || proid || '|' || susc || '|' || testid || '|' || abnormal from tblsuggestions"))
            ' Search reloads the saved suggestions, dropping a row added but not saved.
            f.txtsuggestion.Text = "TRACE"
            f.btnadd_billing.PerformClick()
            ' Button4 reloads the grid from the table, so the TRACE row added after saving is
            ' gone.
            f.Button4.PerformClick()
            Assert.Equal(1, f.dgv1.Rows.Count)
            Assert.Equal({"UALB", "NIL", "N"}, {f.dgv1.Rows(0).Cells("tcode").Value, f.dgv1.Rows(0).Cells("test").Value, f.dgv1.Rows(0).Cells("sc").Value})
            ' The saved 1 as a value the check box draws ticked.
            Assert.Equal(Of Object)(CheckState.Checked, f.dgv1.Rows(0).Cells("Abnormal").Value)
        End Using
    End Sub

    <Fact>
    Public Sub ReferenceRanges_SavedAndReloaded()
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            Dim f = NewTest(lab, "CBC", {"HAEMOGLOBIN", "17", "HB"}, {"PLATELETS", "450000", "PLT"})

            ' A click on column 0 of a parameter row opens the reference range box with that row's
            ' testcode.
            ClickCell(f.dgv, 0, 0)
            Assert.True(f.GroupBox4.Visible)
            Assert.Equal("HB", f.cmbtestcode.Text)
            f.txtrr.Text = "13 - 17 g/dl"
            f.txtrrsc.Text = "M"
            f.txthi.Text = "17"
            f.txtlow.Text = "13"
            ' Button1 adds the range to the grid and Button3 saves it; at 407 Button1 adds a
            ' second, unsaved copy.
            f.Button1.PerformClick()
            lab.Boxes.Seen.Clear()
            f.Button3.PerformClick()

            Assert.StartsWith("Data Saved..,", lab.Boxes.Seen.Single)
            Assert.Equal("13 - 17 g/dl|HB|M|" & f.txtid.Text & "|17|13", Lab.Scalar("select rrname || '|' || proid || '|' || rrsc || '|' || testid || '|' || hi || '|' || low from tblrefrange"))
            ' Opened again from the row, the box shows what was saved, without a row added but not saved.
            f.Button1.PerformClick()
            ClickCell(f.dgv, 0, 0)
            Assert.Equal(1, f.dgvrr.Rows.Count)
            Assert.Equal({"HB", "13 - 17 g/dl", "M", "17", "13"}, From c In {"proid", "rrname", "rrsc", "hi", "low"} Select f.dgvrr.Rows(0).Cells(c).Value)
        End Using
    End Sub

    <Fact>
    Public Sub MasterList_OpensATest()
        Using lab As New Lab
            lab.LogIn("admin", "admin")
            NewTest(lab, "URINE", {"COLOUR", "0", "UCOL"}).Close()
            Dim saved = NewTest(lab, "CBC", {"HAEMOGLOBIN", "17", "HB"}, {"PLATELETS", "450000", "PLT"})
            Dim id = saved.txtid.Text
            saved.Close()

            ' f7 opens the product master, which lists every saved test by name.
            Forms.frmBG.f7.PerformClick()
            Dim m = Forms.frmProductMaster
            Assert.Equal({"CBC", "URINE"}, From r As DataGridViewRow In m.dgv1.Rows Select r.Cells("productname").Value)
            ' A click on a listed test opens the entry form filled with its header and parameter
            ' rows.
            ClickCell(m.dgv1, 0, 0)

            Dim f = Forms.frmProductEntry
            Assert.True(f.Visible)
            Assert.Equal({id, "CBC", "GENERAL", "CBC REPORT"}, {f.txtid.Text, f.txtname.Text, f.cmbtype.Text, f.txtheading.Text})
            Assert.Equal({"HAEMOGLOBIN|17|HB", "PLATELETS|450000|PLT"}, From r As DataGridViewRow In f.dgv.Rows Select r.Cells("val1").Value & "|" & r.Cells("max").Value & "|" & r.Cells("testcode").Value)
        End Using
    End Sub
End Class
