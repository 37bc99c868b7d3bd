''' <summary>
''' The MDI container for the other forms: on load it titles itself with the C: drive's volume
''' serial number and then opens Login. Each menu handler either calls Show on another form's
''' default instance or runs a GlobalValues routine, so no data passes between the forms here. The
''' whatsappmenu item starts pdfupload.exe from the program folder unless a process by that name is
''' already running.
''' </summary>
Public Class MDIParent1
    ''' <summary>
    ''' The folder of the running program, read once when the form is built; the whatsappmenu
    ''' handler looks for pdfupload.exe here.
    ''' </summary>
    Dim appPath As String = My.Application.Info.DirectoryPath

    ''The title is the system id: Login compares it with the one the activation key holds
    Private Sub MDIParent1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Format builds the WMI object path win32_logicaldisk.deviceid="C:", and Get must fill the
        ' object before its VolumeSerialNumber can be read.
        Dim disk As New System.Management.ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        disk.Get()
        Me.Text = disk("VolumeSerialNumber").ToString()
        ' Login is shown only after the title holds the serial, because Login compares against the
        ' title.
        Login.Show()
    End Sub

    ''Master, Billing, Reports and Docref open the test master, billing and bill list forms

    Private Sub TestMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestMasterToolStripMenuItem.Click
        frmProductMaster.Show()
    End Sub

    Private Sub TestEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestEntryToolStripMenuItem.Click
        frmProductEntry.Show()
    End Sub

    Private Sub BillingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillingToolStripMenuItem.Click
        frmSalesInvoiceEntry.Show()
    End Sub

    ''' <summary>
    ''' Two menu items share this handler, so both open the same bill list form.
    ''' </summary>
    Private Sub ReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportsToolStripMenuItem.Click, DocrefToolStripMenuItem.Click
        frmSalesInvoiceMaster.Show()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        User_Entry.Show()
    End Sub

    Private Sub profileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles profileToolStripMenuItem.Click
        Registration.Show()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dbsetup.Show()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        GlobalValues.PP_Autobackup()
    End Sub

    Private Sub whatsappmenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles whatsappmenu.Click
        ' GetProcessesByName matches the name without its .exe extension, so one running copy is
        ' enough to stop a second launch.
        Dim es() As Process = Process.GetProcessesByName("pdfupload")
        If es.Count = 0 Then
            Process.Start(IO.Path.Combine(appPath, "pdfupload.exe"))
        End If
    End Sub
End Class
