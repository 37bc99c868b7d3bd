<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatientEntry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbtitle = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtfather = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbsex = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtage = New System.Windows.Forms.TextBox()
        Me.cmbdmy = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtmobile = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtaddress = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtupid = New System.Windows.Forms.TextBox()
        Me.txtclientid = New System.Windows.Forms.TextBox()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Title"
        '
        'cmbtitle
        '
        Me.cmbtitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbtitle.Items.AddRange(New Object() {"MR.", "MRS.", "MS.", "MISS", "MAST.", "BABY", "SHRI", "SMT.", "DR."})
        Me.cmbtitle.Location = New System.Drawing.Point(110, 12)
        Me.cmbtitle.Name = "cmbtitle"
        Me.cmbtitle.Size = New System.Drawing.Size(80, 21)
        Me.cmbtitle.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name"
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(110, 39)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(340, 20)
        Me.txtname.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Father / Husband"
        '
        'txtfather
        '
        Me.txtfather.Location = New System.Drawing.Point(110, 66)
        Me.txtfather.Name = "txtfather"
        Me.txtfather.Size = New System.Drawing.Size(340, 20)
        Me.txtfather.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Sex"
        '
        'cmbsex
        '
        Me.cmbsex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsex.Items.AddRange(New Object() {"Male", "Female", "Other"})
        Me.cmbsex.Location = New System.Drawing.Point(110, 93)
        Me.cmbsex.Name = "cmbsex"
        Me.cmbsex.Size = New System.Drawing.Size(80, 21)
        Me.cmbsex.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(200, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Age"
        '
        'txtage
        '
        Me.txtage.Location = New System.Drawing.Point(235, 93)
        Me.txtage.Name = "txtage"
        Me.txtage.Size = New System.Drawing.Size(50, 20)
        Me.txtage.TabIndex = 9
        '
        'cmbdmy
        '
        Me.cmbdmy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdmy.Items.AddRange(New Object() {"Years", "Months", "Days"})
        Me.cmbdmy.Location = New System.Drawing.Point(290, 93)
        Me.cmbdmy.Name = "cmbdmy"
        Me.cmbdmy.Size = New System.Drawing.Size(80, 21)
        Me.cmbdmy.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 123)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Mobile"
        '
        'txtmobile
        '
        Me.txtmobile.Location = New System.Drawing.Point(110, 120)
        Me.txtmobile.Name = "txtmobile"
        Me.txtmobile.Size = New System.Drawing.Size(160, 20)
        Me.txtmobile.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 150)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Address"
        '
        'txtaddress
        '
        Me.txtaddress.Location = New System.Drawing.Point(110, 147)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New System.Drawing.Size(340, 20)
        Me.txtaddress.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 177)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "UPID"
        '
        'txtupid
        '
        Me.txtupid.Location = New System.Drawing.Point(110, 174)
        Me.txtupid.Name = "txtupid"
        Me.txtupid.Size = New System.Drawing.Size(160, 20)
        Me.txtupid.TabIndex = 16
        '
        'txtclientid
        '
        Me.txtclientid.Visible = False
        Me.txtclientid.Location = New System.Drawing.Point(290, 174)
        Me.txtclientid.Name = "txtclientid"
        Me.txtclientid.Size = New System.Drawing.Size(50, 20)
        Me.txtclientid.TabIndex = 17
        '
        'btnsave
        '
        Me.btnsave.Location = New System.Drawing.Point(280, 210)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(80, 27)
        Me.btnsave.TabIndex = 18
        Me.btnsave.Text = "Save"
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(370, 210)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(80, 27)
        Me.btnclose.TabIndex = 19
        Me.btnclose.Text = "Close"
        '
        'PatientEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 250)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbtitle)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtfather)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbsex)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtage)
        Me.Controls.Add(Me.cmbdmy)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtmobile)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtaddress)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtupid)
        Me.Controls.Add(Me.txtclientid)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.btnclose)
        Me.Name = "PatientEntry"
        Me.Text = "Patient"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbtitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtfather As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbsex As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtage As System.Windows.Forms.TextBox
    Friend WithEvents cmbdmy As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtmobile As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtupid As System.Windows.Forms.TextBox
    Friend WithEvents txtclientid As System.Windows.Forms.TextBox
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
