' Stand-in for the Crystal Reports runtime, which is not to be had off Windows; it renders nothing.
' A report document holds the rows handed to SetDataSource; the viewer shows those rows in a grid,
' and its print says what it would print (a printer is a device) instead of printing.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument

        ' A typed report names its layout here; the rows alone are shown.
        Public Overridable Property ResourceName As String = ""

        Friend Table As DataTable

        Public Sub SetDataSource(dataTable As DataTable)
            Table = dataTable
        End Sub
    End Class
End Namespace

Namespace Global.CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private source As Object
        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private WithEvents printButton As New ToolStripButton("Print")

        Public Sub New()
            Controls.Add(grid)
            Dim bar As New ToolStrip
            bar.Items.Add(printButton)
            Controls.Add(bar)
        End Sub

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(value As Object)
                source = value
                Dim report = TryCast(value, CrystalReports.Engine.ReportDocument)
                grid.DataSource = If(report Is Nothing, Nothing, report.Table)
            End Set
        End Property

        Public Sub PrintReport()
            Dim report = TryCast(source, CrystalReports.Engine.ReportDocument)
            If report Is Nothing OrElse report.Table Is Nothing Then Return
            MessageBox.Show(String.Format("No printer here: would print {0} with {1} rows.", If(report.ResourceName = "", "the report", report.ResourceName), report.Table.Rows.Count), "Print")
        End Sub

        Private Sub printButton_Click(sender As Object, e As EventArgs) Handles printButton.Click
            PrintReport()
        End Sub
    End Class
End Namespace
