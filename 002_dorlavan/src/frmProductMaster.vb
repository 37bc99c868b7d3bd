Option Compare Text

''' <summary>
''' Lists the tests of tbltestheader. Column 0 (Open) comes from the designer, so the first bound
''' column, testid, is at index 1.
''' </summary>
Public Class frmProductMaster

    Public Sub New()
        InitializeComponent()
        ' Given before its window is made: under Mono a window moved under the MDI client afterwards
        ' still gets messages once it is closed.
        Me.MdiParent = MDIParent1
    End Sub

    Private Sub frmProductMaster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

        PP_FillGrid(dgv1, "select testid,productname,hsn,price from tbltestheader order by productname")
        PP_DGVAutoResize_Global(dgv1)
    End Sub

    Private Sub dgv1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellClick
        ' A negative row index is a header click, which has no test id.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        If e.ColumnIndex = 0 Then
            ' Closing disposes the default instance, so Show opens a fresh entry form before the test
            ' is loaded into it.
            frmProductEntry.Close()
            frmProductEntry.Show()
            frmProductEntry.PP_Filldetails_TEST(dgv1.Rows(e.RowIndex).Cells(1).Value.ToString())
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
