Public Class frmBG

    Public Sub New()
        InitializeComponent()
        ' Given before its window is made: under Mono a window moved under the MDI client afterwards
        ' still gets messages once it is closed.
        Me.MdiParent = MDIParent1
    End Sub

    ''Dashboard behind the child forms; Login fills its labels and enables the buttons of the user's rights
    Private Sub frmBG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Filling the window rather than maximized: under Mono a maximized child hangs the children
        ' opened after it that take their MDI parent in their own Load.
        Me.Dock = DockStyle.Fill
    End Sub

    ''F1 to F4 and f7 to f10 open the billing, bill list, test master, doctor and patient forms

    Private Sub f7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f7.Click
        frmProductMaster.Show()
    End Sub

    Private Sub f8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f8.Click
        frmProductEntry.Show()
    End Sub

    Private Sub F1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F1.Click
        frmSalesInvoiceEntry.Show()
    End Sub

    Private Sub F2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F2.Click, F3.Click, F4.Click
        frmSalesInvoiceMaster.Show()
    End Sub

    Private Sub f9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f9.Click
        docmastershort.Show()
    End Sub

    Private Sub f10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f10.Click
        PatientEntry.Show()
    End Sub

    Private Sub f5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f5.Click
        Dbsetup.Show()
    End Sub

    Private Sub f6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles f6.Click
        GlobalValues.PP_Autobackup()
    End Sub
End Class
