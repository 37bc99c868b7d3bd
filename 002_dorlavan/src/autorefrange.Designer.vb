<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class autorefrange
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbtestcode = New System.Windows.Forms.ComboBox()
        Me.cmbgender = New System.Windows.Forms.ComboBox()
        Me.txtdaysfrom = New System.Windows.Forms.TextBox()
        Me.txtdaysto = New System.Windows.Forms.TextBox()
        Me.txtrr = New System.Windows.Forms.TextBox()
        Me.txtlow = New System.Windows.Forms.TextBox()
        Me.txthi = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.dgvrr = New System.Windows.Forms.DataGridView()
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.testcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gender = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.daysfrom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.daysto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.refrange = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.low = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvrr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(8, 23)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Test Code"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(218, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Gender"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(314, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Days From"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(380, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Days To"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(446, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Ref. Range"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(720, 23)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Low"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(772, 23)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Hi"
        '
        'cmbtestcode
        '
        Me.cmbtestcode.Location = New System.Drawing.Point(9, 44)
        Me.cmbtestcode.Name = "cmbtestcode"
        Me.cmbtestcode.Size = New System.Drawing.Size(200, 26)
        Me.cmbtestcode.TabIndex = 0
        '
        'cmbgender
        '
        Me.cmbgender.Items.AddRange(New Object() {"Male", "Female"})
        Me.cmbgender.Location = New System.Drawing.Point(217, 44)
        Me.cmbgender.Name = "cmbgender"
        Me.cmbgender.Size = New System.Drawing.Size(90, 26)
        Me.cmbgender.TabIndex = 1
        '
        'txtdaysfrom
        '
        Me.txtdaysfrom.Location = New System.Drawing.Point(317, 44)
        Me.txtdaysfrom.Name = "txtdaysfrom"
        Me.txtdaysfrom.Size = New System.Drawing.Size(60, 26)
        Me.txtdaysfrom.TabIndex = 2
        '
        'txtdaysto
        '
        Me.txtdaysto.Location = New System.Drawing.Point(383, 44)
        Me.txtdaysto.Name = "txtdaysto"
        Me.txtdaysto.Size = New System.Drawing.Size(60, 26)
        Me.txtdaysto.TabIndex = 3
        '
        'txtrr
        '
        Me.txtrr.Multiline = True
        Me.txtrr.Location = New System.Drawing.Point(449, 44)
        Me.txtrr.Name = "txtrr"
        Me.txtrr.Size = New System.Drawing.Size(265, 44)
        Me.txtrr.TabIndex = 4
        '
        'txtlow
        '
        Me.txtlow.Location = New System.Drawing.Point(723, 44)
        Me.txtlow.Name = "txtlow"
        Me.txtlow.Size = New System.Drawing.Size(45, 26)
        Me.txtlow.TabIndex = 5
        '
        'txthi
        '
        Me.txthi.Location = New System.Drawing.Point(775, 44)
        Me.txthi.Name = "txthi"
        Me.txthi.Size = New System.Drawing.Size(45, 26)
        Me.txthi.TabIndex = 6
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button1.Location = New System.Drawing.Point(826, 44)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 28)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Add"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button3.Location = New System.Drawing.Point(746, 420)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 32)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "Save"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnclose.Location = New System.Drawing.Point(826, 420)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(72, 32)
        Me.btnclose.TabIndex = 9
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = False
        '
        'txtid
        '
        Me.txtid.Location = New System.Drawing.Point(9, 420)
        Me.txtid.Name = "txtid"
        Me.txtid.Visible = False
        '
        'dgvrr
        '
        Me.dgvrr.AllowUserToAddRows = False
        Me.dgvrr.AllowUserToDeleteRows = False
        Me.dgvrr.BackgroundColor = System.Drawing.Color.PaleTurquoise
        Me.dgvrr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        Me.dgvrr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvrr.ColumnHeadersHeight = 25
        Me.dgvrr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewButtonColumn1, Me.testcode, Me.gender, Me.daysfrom, Me.daysto, Me.refrange, Me.low, Me.hi})
        Me.dgvrr.EnableHeadersVisualStyles = False
        Me.dgvrr.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dgvrr.Location = New System.Drawing.Point(9, 98)
        Me.dgvrr.Name = "dgvrr"
        Me.dgvrr.RowHeadersWidth = 20
        Me.dgvrr.Size = New System.Drawing.Size(889, 314)
        Me.dgvrr.TabIndex = 10
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.HeaderText = "Delete"
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.Text = "Delete"
        Me.DataGridViewButtonColumn1.UseColumnTextForButtonValue = True
        '
        'testcode
        '
        Me.testcode.HeaderText = "TestCode"
        Me.testcode.Name = "testcode"
        Me.testcode.ReadOnly = True
        '
        'gender
        '
        Me.gender.HeaderText = "Gender"
        Me.gender.Name = "gender"
        '
        'daysfrom
        '
        Me.daysfrom.HeaderText = "Days From"
        Me.daysfrom.Name = "daysfrom"
        '
        'daysto
        '
        Me.daysto.HeaderText = "Days To"
        Me.daysto.Name = "daysto"
        '
        'refrange
        '
        Me.refrange.HeaderText = "Ref. Range"
        Me.refrange.Name = "refrange"
        '
        'low
        '
        Me.low.HeaderText = "low"
        Me.low.Name = "low"
        '
        'hi
        '
        Me.hi.HeaderText = "hi"
        Me.hi.Name = "hi"
        '
        'autorefrange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(907, 460)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.cmbtestcode)
        Me.Controls.Add(Me.cmbgender)
        Me.Controls.Add(Me.txtdaysfrom)
        Me.Controls.Add(Me.txtdaysto)
        Me.Controls.Add(Me.txtrr)
        Me.Controls.Add(Me.txtlow)
        Me.Controls.Add(Me.txthi)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.txtid)
        Me.Controls.Add(Me.dgvrr)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "autorefrange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Age / Gender Wise Ref. Range"
        CType(Me.dgvrr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbtestcode As System.Windows.Forms.ComboBox
    Friend WithEvents cmbgender As System.Windows.Forms.ComboBox
    Friend WithEvents txtdaysfrom As System.Windows.Forms.TextBox
    Friend WithEvents txtdaysto As System.Windows.Forms.TextBox
    Friend WithEvents txtrr As System.Windows.Forms.TextBox
    Friend WithEvents txtlow As System.Windows.Forms.TextBox
    Friend WithEvents txthi As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents dgvrr As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents testcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gender As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents daysfrom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents daysto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents refrange As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents low As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents hi As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
