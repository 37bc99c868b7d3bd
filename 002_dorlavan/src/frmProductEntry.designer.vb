<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductEntry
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
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtchk = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtopbal = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtdesc = New System.Windows.Forms.TextBox()
        Me.cmbgst = New System.Windows.Forms.ComboBox()
        Me.cmbtype = New System.Windows.Forms.ComboBox()
        Me.txthsn = New System.Windows.Forms.TextBox()
        Me.txtid = New System.Windows.Forms.TextBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.cmbunit = New System.Windows.Forms.ComboBox()
        Me.txtprice = New System.Windows.Forms.TextBox()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtsc = New System.Windows.Forms.TextBox()
        Me.cmbtcode = New System.Windows.Forms.ComboBox()
        Me.txtsuggestion = New System.Windows.Forms.TextBox()
        Me.btnadd_billing = New System.Windows.Forms.Button()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.Delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.tcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.test = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Abnormal = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtproid = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cbnewpage = New System.Windows.Forms.CheckBox()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtindv_method = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txttestcode = New System.Windows.Forms.TextBox()
        Me.cmbmf = New System.Windows.Forms.ComboBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.btnadd = New System.Windows.Forms.Button()
        Me.txtval1 = New System.Windows.Forms.TextBox()
        Me.txtval7 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.txtval6 = New System.Windows.Forms.TextBox()
        Me.txtval2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtval5 = New System.Windows.Forms.TextBox()
        Me.txtval3 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtval4 = New System.Windows.Forms.TextBox()
        Me.txtheading = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtmethod = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtcomment = New System.Windows.Forms.RichTextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtlow = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txthi = New System.Windows.Forms.TextBox()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtrrsc = New System.Windows.Forms.TextBox()
        Me.cmbtestcode = New System.Windows.Forms.ComboBox()
        Me.txtrr = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dgvrr = New System.Windows.Forms.DataGridView()
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.proid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rrname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rrsc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.low = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Edit = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Detete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.val1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.val2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.val3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.val4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.val5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.min = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.max = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mf = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.testcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.method = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgvrr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtchk)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtopbal)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtdesc)
        Me.Panel1.Controls.Add(Me.cmbgst)
        Me.Panel1.Location = New System.Drawing.Point(265, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(46, 22)
        Me.Panel1.TabIndex = 0
        Me.Panel1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(27, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 18)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Description"
        '
        'txtchk
        '
        Me.txtchk.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtchk.Location = New System.Drawing.Point(212, 22)
        Me.txtchk.Name = "txtchk"
        Me.txtchk.Size = New System.Drawing.Size(100, 26)
        Me.txtchk.TabIndex = 167
        Me.txtchk.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(12, 107)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 18)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Op. Quantity"
        Me.Label9.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(55, 131)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Type"
        Me.Label3.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(64, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 18)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "GST"
        Me.Label8.Visible = False
        '
        'txtopbal
        '
        Me.txtopbal.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtopbal.Location = New System.Drawing.Point(102, 103)
        Me.txtopbal.Name = "txtopbal"
        Me.txtopbal.Size = New System.Drawing.Size(100, 26)
        Me.txtopbal.TabIndex = 14
        Me.txtopbal.Text = "0"
        Me.txtopbal.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(30, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 18)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "HSN / SAC"
        Me.Label6.Visible = False
        '
        'txtdesc
        '
        Me.txtdesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtdesc.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtdesc.Location = New System.Drawing.Point(102, 19)
        Me.txtdesc.Name = "txtdesc"
        Me.txtdesc.Size = New System.Drawing.Size(100, 26)
        Me.txtdesc.TabIndex = 2
        '
        'cmbgst
        '
        Me.cmbgst.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.cmbgst.FormattingEnabled = True
        Me.cmbgst.Items.AddRange(New Object() {"-", "3", "5", "12", "18", "28"})
        Me.cmbgst.Location = New System.Drawing.Point(102, 49)
        Me.cmbgst.Name = "cmbgst"
        Me.cmbgst.Size = New System.Drawing.Size(100, 26)
        Me.cmbgst.TabIndex = 17
        Me.cmbgst.Text = "0"
        Me.cmbgst.Visible = False
        '
        'cmbtype
        '
        Me.cmbtype.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.cmbtype.FormattingEnabled = True
        Me.cmbtype.Location = New System.Drawing.Point(10, 46)
        Me.cmbtype.Name = "cmbtype"
        Me.cmbtype.Size = New System.Drawing.Size(151, 26)
        Me.cmbtype.TabIndex = 15
        '
        'txthsn
        '
        Me.txthsn.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txthsn.Location = New System.Drawing.Point(372, 46)
        Me.txthsn.Name = "txthsn"
        Me.txthsn.Size = New System.Drawing.Size(57, 26)
        Me.txthsn.TabIndex = 11
        '
        'txtid
        '
        Me.txtid.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtid.Location = New System.Drawing.Point(769, 14)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New System.Drawing.Size(100, 26)
        Me.txtid.TabIndex = 166
        Me.txtid.Visible = False
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnclose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnclose.Location = New System.Drawing.Point(822, 555)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 32)
        Me.btnclose.TabIndex = 6
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = False
        '
        'btnsave
        '
        Me.btnsave.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnsave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsave.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnsave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnsave.Location = New System.Drawing.Point(742, 555)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 32)
        Me.btnsave.TabIndex = 5
        Me.btnsave.Text = "Save"
        Me.btnsave.UseVisualStyleBackColor = False
        '
        'cmbunit
        '
        Me.cmbunit.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.cmbunit.FormattingEnabled = True
        Me.cmbunit.Items.AddRange(New Object() {"PKT", "PCS", "BOX", "GRM", "KG", "TON", "LTR", "CFT", "CM", "INCH", "MTR", "KM"})
        Me.cmbunit.Location = New System.Drawing.Point(696, 13)
        Me.cmbunit.Name = "cmbunit"
        Me.cmbunit.Size = New System.Drawing.Size(67, 26)
        Me.cmbunit.TabIndex = 3
        Me.cmbunit.Visible = False
        '
        'txtprice
        '
        Me.txtprice.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtprice.Location = New System.Drawing.Point(434, 46)
        Me.txtprice.Name = "txtprice"
        Me.txtprice.Size = New System.Drawing.Size(55, 26)
        Me.txtprice.TabIndex = 4
        Me.txtprice.Text = "0"
        '
        'txtname
        '
        Me.txtname.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtname.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtname.Location = New System.Drawing.Point(167, 46)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(199, 26)
        Me.txtname.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(432, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 18)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Rate"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(693, -8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 18)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Unit"
        Me.Label4.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(164, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Test Name"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txthsn)
        Me.GroupBox2.Controls.Add(Me.LinkLabel1)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtid)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.txtproid)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.btnclose)
        Me.GroupBox2.Controls.Add(Me.cmbtype)
        Me.GroupBox2.Controls.Add(Me.btnsave)
        Me.GroupBox2.Controls.Add(Me.txtname)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmbunit)
        Me.GroupBox2.Controls.Add(Me.txtheading)
        Me.GroupBox2.Controls.Add(Me.txtprice)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtmethod)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtcomment)
        Me.GroupBox2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(2, -5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(913, 608)
        Me.GroupBox2.TabIndex = 523
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.LinkLabel5)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.txtsc)
        Me.GroupBox3.Controls.Add(Me.cmbtcode)
        Me.GroupBox3.Controls.Add(Me.txtsuggestion)
        Me.GroupBox3.Controls.Add(Me.btnadd_billing)
        Me.GroupBox3.Controls.Add(Me.dgv1)
        Me.GroupBox3.Location = New System.Drawing.Point(111, 67)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(703, 520)
        Me.GroupBox3.TabIndex = 524
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Autosuggestion"
        Me.GroupBox3.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button4.Location = New System.Drawing.Point(513, 42)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(72, 27)
        Me.Button4.TabIndex = 525
        Me.Button4.Text = "Search"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button2.Location = New System.Drawing.Point(619, 482)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 28)
        Me.Button2.TabIndex = 524
        Me.Button2.Text = "Save"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(513, 113)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(88, 22)
        Me.CheckBox1.TabIndex = 523
        Me.CheckBox1.Text = "Abnormal"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Font = New System.Drawing.Font("Calibri", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.Location = New System.Drawing.Point(650, 0)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(53, 33)
        Me.LinkLabel5.TabIndex = 522
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "  X  "
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(114, 82)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(109, 18)
        Me.Label23.TabIndex = 521
        Me.Label23.Text = "Auto-suggestion"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(17, 83)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 18)
        Me.Label22.TabIndex = 520
        Me.Label22.Text = "Shortcut Key"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(17, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(68, 18)
        Me.Label21.TabIndex = 519
        Me.Label21.Text = "Test Code"
        '
        'txtsc
        '
        Me.txtsc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtsc.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtsc.Location = New System.Drawing.Point(20, 104)
        Me.txtsc.Name = "txtsc"
        Me.txtsc.Size = New System.Drawing.Size(90, 26)
        Me.txtsc.TabIndex = 518
        '
        'cmbtcode
        '
        Me.cmbtcode.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.cmbtcode.FormattingEnabled = True
        Me.cmbtcode.Location = New System.Drawing.Point(18, 42)
        Me.cmbtcode.Name = "cmbtcode"
        Me.cmbtcode.Size = New System.Drawing.Size(489, 26)
        Me.cmbtcode.TabIndex = 517
        '
        'txtsuggestion
        '
        Me.txtsuggestion.Location = New System.Drawing.Point(117, 103)
        Me.txtsuggestion.Multiline = True
        Me.txtsuggestion.Name = "txtsuggestion"
        Me.txtsuggestion.Size = New System.Drawing.Size(390, 44)
        Me.txtsuggestion.TabIndex = 515
        '
        'btnadd_billing
        '
        Me.btnadd_billing.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnadd_billing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnadd_billing.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnadd_billing.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnadd_billing.Location = New System.Drawing.Point(607, 103)
        Me.btnadd_billing.Name = "btnadd_billing"
        Me.btnadd_billing.Size = New System.Drawing.Size(72, 40)
        Me.btnadd_billing.TabIndex = 5
        Me.btnadd_billing.Text = "Add"
        Me.btnadd_billing.UseVisualStyleBackColor = False
        '
        'dgv1
        '
        Me.dgv1.AllowUserToAddRows = False
        Me.dgv1.AllowUserToDeleteRows = False
        Me.dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv1.BackgroundColor = System.Drawing.Color.PaleTurquoise
        Me.dgv1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.dgv1.ColumnHeadersHeight = 25
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Delete, Me.tcode, Me.test, Me.sc, Me.Abnormal})
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.PaleTurquoise
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.NullValue = Nothing
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv1.DefaultCellStyle = DataGridViewCellStyle33
        Me.dgv1.EnableHeadersVisualStyles = False
        Me.dgv1.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dgv1.Location = New System.Drawing.Point(10, 154)
        Me.dgv1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgv1.Name = "dgv1"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv1.RowHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.dgv1.RowHeadersWidth = 20
        Me.dgv1.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.dgv1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Gold
        Me.dgv1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.dgv1.Size = New System.Drawing.Size(684, 321)
        Me.dgv1.TabIndex = 449
        '
        'Delete
        '
        Me.Delete.HeaderText = "Delete"
        Me.Delete.Name = "Delete"
        Me.Delete.Text = "Delete"
        Me.Delete.UseColumnTextForButtonValue = True
        '
        'tcode
        '
        Me.tcode.HeaderText = "TestCode"
        Me.tcode.Name = "tcode"
        Me.tcode.ReadOnly = True
        '
        'test
        '
        Me.test.HeaderText = "---------"
        Me.test.Name = "test"
        '
        'sc
        '
        Me.sc.HeaderText = "sc"
        Me.sc.Name = "sc"
        '
        'Abnormal
        '
        Me.Abnormal.FalseValue = "0"
        Me.Abnormal.HeaderText = "Abnormal"
        Me.Abnormal.Name = "Abnormal"
        Me.Abnormal.TrueValue = "1"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(8, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(63, 18)
        Me.Label20.TabIndex = 516
        Me.Label20.Text = "Category"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(369, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 18)
        Me.Label1.TabIndex = 515
        Me.Label1.Text = "Shortcut"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(832, 525)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(60, 18)
        Me.LinkLabel1.TabIndex = 514
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Clear All"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(430, 466)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(75, 18)
        Me.Label19.TabIndex = 513
        Me.Label19.Text = "Comments"
        '
        'txtproid
        '
        Me.txtproid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtproid.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtproid.Location = New System.Drawing.Point(320, 18)
        Me.txtproid.Name = "txtproid"
        Me.txtproid.Size = New System.Drawing.Size(38, 26)
        Me.txtproid.TabIndex = 512
        Me.txtproid.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.LinkLabel8)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.txtindv_method)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.txttestcode)
        Me.GroupBox1.Controls.Add(Me.cmbmf)
        Me.GroupBox1.Controls.Add(Me.LinkLabel3)
        Me.GroupBox1.Controls.Add(Me.LinkLabel2)
        Me.GroupBox1.Controls.Add(Me.btnadd)
        Me.GroupBox1.Controls.Add(Me.txtval1)
        Me.GroupBox1.Controls.Add(Me.txtval7)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.dgv)
        Me.GroupBox1.Controls.Add(Me.txtval6)
        Me.GroupBox1.Controls.Add(Me.txtval2)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtval5)
        Me.GroupBox1.Controls.Add(Me.txtval3)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtval4)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 86)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(906, 376)
        Me.GroupBox1.TabIndex = 511
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Test Details"
        '
        'LinkLabel8
        '
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel8.LinkColor = System.Drawing.Color.Red
        Me.LinkLabel8.Location = New System.Drawing.Point(799, 97)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(95, 18)
        Me.LinkLabel8.TabIndex = 527
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Video Tutorial"
        Me.LinkLabel8.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(198, 75)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(106, 22)
        Me.CheckBox2.TabIndex = 528
        Me.CheckBox2.Text = "Sub-Heading"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cbnewpage)
        Me.GroupBox5.Controls.Add(Me.LinkLabel7)
        Me.GroupBox5.Controls.Add(Me.LinkLabel4)
        Me.GroupBox5.Location = New System.Drawing.Point(485, 90)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(303, 68)
        Me.GroupBox5.TabIndex = 525
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Options"
        '
        'cbnewpage
        '
        Me.cbnewpage.AutoSize = True
        Me.cbnewpage.Location = New System.Drawing.Point(155, 15)
        Me.cbnewpage.Name = "cbnewpage"
        Me.cbnewpage.Size = New System.Drawing.Size(139, 22)
        Me.cbnewpage.TabIndex = 526
        Me.cbnewpage.Text = "Print on new page"
        Me.cbnewpage.UseVisualStyleBackColor = True
        '
        'LinkLabel7
        '
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Location = New System.Drawing.Point(8, 42)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(192, 18)
        Me.LinkLabel7.TabIndex = 524
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Age / Gender Wise Ref. Range"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(8, 19)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(109, 18)
        Me.LinkLabel4.TabIndex = 516
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Auto-suggestion"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(713, 87)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(138, 18)
        Me.Label31.TabIndex = 518
        Me.Label31.Text = "Male / Female / Both"
        Me.Label31.Visible = False
        '
        'txtindv_method
        '
        Me.txtindv_method.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtindv_method.Location = New System.Drawing.Point(109, 132)
        Me.txtindv_method.Multiline = True
        Me.txtindv_method.Name = "txtindv_method"
        Me.txtindv_method.Size = New System.Drawing.Size(226, 26)
        Me.txtindv_method.TabIndex = 516
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(106, 111)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(122, 18)
        Me.Label29.TabIndex = 517
        Me.Label29.Text = "Individual Method"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(8, 111)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(63, 18)
        Me.Label30.TabIndex = 516
        Me.Label30.Text = "Testcode"
        '
        'txttestcode
        '
        Me.txttestcode.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txttestcode.Location = New System.Drawing.Point(11, 132)
        Me.txttestcode.Name = "txttestcode"
        Me.txttestcode.Size = New System.Drawing.Size(92, 26)
        Me.txttestcode.TabIndex = 515
        '
        'cmbmf
        '
        Me.cmbmf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbmf.FormattingEnabled = True
        Me.cmbmf.Items.AddRange(New Object() {"b", "m", "f"})
        Me.cmbmf.Location = New System.Drawing.Point(857, 84)
        Me.cmbmf.Name = "cmbmf"
        Me.cmbmf.Size = New System.Drawing.Size(31, 26)
        Me.cmbmf.TabIndex = 514
        Me.cmbmf.Visible = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLabel3.Location = New System.Drawing.Point(851, 136)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(44, 18)
        Me.LinkLabel3.TabIndex = 513
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Down"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLabel2.Location = New System.Drawing.Point(818, 136)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(25, 18)
        Me.LinkLabel2.TabIndex = 512
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Up"
        '
        'btnadd
        '
        Me.btnadd.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.btnadd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnadd.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnadd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnadd.Location = New System.Drawing.Point(353, 114)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(90, 44)
        Me.btnadd.TabIndex = 511
        Me.btnadd.Text = "Add"
        Me.btnadd.UseVisualStyleBackColor = False
        '
        'txtval1
        '
        Me.txtval1.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtval1.Location = New System.Drawing.Point(11, 43)
        Me.txtval1.Multiline = True
        Me.txtval1.Name = "txtval1"
        Me.txtval1.Size = New System.Drawing.Size(183, 61)
        Me.txtval1.TabIndex = 497
        '
        'txtval7
        '
        Me.txtval7.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtval7.Location = New System.Drawing.Point(831, 42)
        Me.txtval7.Name = "txtval7"
        Me.txtval7.Size = New System.Drawing.Size(64, 26)
        Me.txtval7.TabIndex = 509
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(8, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 18)
        Me.Label11.TabIndex = 498
        Me.Label11.Text = "Test Name"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(828, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 18)
        Me.Label18.TabIndex = 510
        Me.Label18.Text = "Max."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(194, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 18)
        Me.Label12.TabIndex = 500
        Me.Label12.Text = "Specimen"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.BackgroundColor = System.Drawing.Color.White
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.dgv.ColumnHeadersHeight = 25
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Edit, Me.Detete, Me.Column1, Me.val1, Me.val2, Me.val3, Me.val4, Me.val5, Me.min, Me.max, Me.mf, Me.testcode, Me.method})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.LightSkyBlue
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv.EnableHeadersVisualStyles = False
        Me.dgv.GridColor = System.Drawing.Color.Silver
        Me.dgv.Location = New System.Drawing.Point(11, 164)
        Me.dgv.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dgv.Name = "dgv"
        Me.dgv.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv.RowHeadersVisible = False
        Me.dgv.RowHeadersWidth = 15
        Me.dgv.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgv.RowTemplate.Height = 25
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv.Size = New System.Drawing.Size(886, 202)
        Me.dgv.TabIndex = 357
        '
        'txtval6
        '
        Me.txtval6.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtval6.Location = New System.Drawing.Point(764, 42)
        Me.txtval6.Name = "txtval6"
        Me.txtval6.Size = New System.Drawing.Size(64, 26)
        Me.txtval6.TabIndex = 507
        '
        'txtval2
        '
        Me.txtval2.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtval2.Location = New System.Drawing.Point(197, 43)
        Me.txtval2.Name = "txtval2"
        Me.txtval2.Size = New System.Drawing.Size(77, 26)
        Me.txtval2.TabIndex = 499
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(761, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 18)
        Me.Label16.TabIndex = 508
        Me.Label16.Text = "Min."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(275, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 18)
        Me.Label15.TabIndex = 502
        Me.Label15.Text = "Result (Default)"
        '
        'txtval5
        '
        Me.txtval5.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtval5.Location = New System.Drawing.Point(469, 43)
        Me.txtval5.Multiline = True
        Me.txtval5.Name = "txtval5"
        Me.txtval5.Size = New System.Drawing.Size(289, 41)
        Me.txtval5.TabIndex = 505
        '
        'txtval3
        '
        Me.txtval3.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtval3.Location = New System.Drawing.Point(278, 43)
        Me.txtval3.Name = "txtval3"
        Me.txtval3.Size = New System.Drawing.Size(103, 26)
        Me.txtval3.TabIndex = 501
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(466, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(110, 18)
        Me.Label17.TabIndex = 506
        Me.Label17.Text = "Reference range"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(382, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 18)
        Me.Label14.TabIndex = 504
        Me.Label14.Text = "Unit"
        '
        'txtval4
        '
        Me.txtval4.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtval4.Location = New System.Drawing.Point(385, 43)
        Me.txtval4.Name = "txtval4"
        Me.txtval4.Size = New System.Drawing.Size(80, 26)
        Me.txtval4.TabIndex = 503
        '
        'txtheading
        '
        Me.txtheading.Location = New System.Drawing.Point(494, 46)
        Me.txtheading.Name = "txtheading"
        Me.txtheading.Size = New System.Drawing.Size(405, 26)
        Me.txtheading.TabIndex = 487
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(72, 467)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 18)
        Me.Label10.TabIndex = 493
        Me.Label10.Text = "Method"
        '
        'txtmethod
        '
        Me.txtmethod.Location = New System.Drawing.Point(7, 487)
        Me.txtmethod.Multiline = True
        Me.txtmethod.Name = "txtmethod"
        Me.txtmethod.Size = New System.Drawing.Size(189, 57)
        Me.txtmethod.TabIndex = 488
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(492, 24)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(104, 18)
        Me.Label13.TabIndex = 492
        Me.Label13.Text = "Report Heading"
        '
        'txtcomment
        '
        Me.txtcomment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcomment.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcomment.Location = New System.Drawing.Point(204, 487)
        Me.txtcomment.Name = "txtcomment"
        Me.txtcomment.Size = New System.Drawing.Size(529, 105)
        Me.txtcomment.TabIndex = 538
        Me.txtcomment.Text = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.txtlow)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.txthi)
        Me.GroupBox4.Controls.Add(Me.LinkLabel6)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.txtrrsc)
        Me.GroupBox4.Controls.Add(Me.cmbtestcode)
        Me.GroupBox4.Controls.Add(Me.txtrr)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.dgvrr)
        Me.GroupBox4.Location = New System.Drawing.Point(920, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(26, 24)
        Me.GroupBox4.TabIndex = 525
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Refrence Range Suggestions"
        Me.GroupBox4.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button3.Location = New System.Drawing.Point(621, 467)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 28)
        Me.Button3.TabIndex = 527
        Me.Button3.Text = "Add"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(541, 25)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(33, 18)
        Me.Label28.TabIndex = 526
        Me.Label28.Text = "Low"
        '
        'txtlow
        '
        Me.txtlow.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtlow.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtlow.Location = New System.Drawing.Point(544, 46)
        Me.txtlow.Name = "txtlow"
        Me.txtlow.Size = New System.Drawing.Size(45, 26)
        Me.txtlow.TabIndex = 525
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(490, 24)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(21, 18)
        Me.Label27.TabIndex = 524
        Me.Label27.Text = "Hi"
        '
        'txthi
        '
        Me.txthi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txthi.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txthi.Location = New System.Drawing.Point(493, 45)
        Me.txthi.Name = "txthi"
        Me.txthi.Size = New System.Drawing.Size(45, 26)
        Me.txthi.TabIndex = 523
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Font = New System.Drawing.Font("Calibri", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel6.Location = New System.Drawing.Point(650, 0)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(53, 33)
        Me.LinkLabel6.TabIndex = 522
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "  X  "
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(215, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(81, 18)
        Me.Label24.TabIndex = 521
        Me.Label24.Text = "Suggestions"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(118, 23)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 18)
        Me.Label25.TabIndex = 520
        Me.Label25.Text = "Shortcut Key"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(8, 23)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 18)
        Me.Label26.TabIndex = 519
        Me.Label26.Text = "Test Code"
        '
        'txtrrsc
        '
        Me.txtrrsc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtrrsc.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.txtrrsc.Location = New System.Drawing.Point(121, 44)
        Me.txtrrsc.Name = "txtrrsc"
        Me.txtrrsc.Size = New System.Drawing.Size(90, 26)
        Me.txtrrsc.TabIndex = 518
        '
        'cmbtestcode
        '
        Me.cmbtestcode.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.cmbtestcode.FormattingEnabled = True
        Me.cmbtestcode.Location = New System.Drawing.Point(9, 44)
        Me.cmbtestcode.Name = "cmbtestcode"
        Me.cmbtestcode.Size = New System.Drawing.Size(106, 26)
        Me.cmbtestcode.TabIndex = 517
        '
        'txtrr
        '
        Me.txtrr.Location = New System.Drawing.Point(218, 43)
        Me.txtrr.Multiline = True
        Me.txtrr.Name = "txtrr"
        Me.txtrr.Size = New System.Drawing.Size(269, 44)
        Me.txtrr.TabIndex = 515
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button1.Location = New System.Drawing.Point(595, 45)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 28)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Add"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'dgvrr
        '
        Me.dgvrr.AllowUserToAddRows = False
        Me.dgvrr.AllowUserToDeleteRows = False
        Me.dgvrr.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvrr.BackgroundColor = System.Drawing.Color.PaleTurquoise
        Me.dgvrr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvrr.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvrr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvrr.ColumnHeadersHeight = 25
        Me.dgvrr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvrr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewButtonColumn1, Me.proid, Me.rrname, Me.rrsc, Me.hi, Me.low})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.PaleTurquoise
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.NullValue = Nothing
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvrr.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvrr.EnableHeadersVisualStyles = False
        Me.dgvrr.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.dgvrr.Location = New System.Drawing.Point(10, 98)
        Me.dgvrr.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgvrr.Name = "dgvrr"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvrr.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvrr.RowHeadersWidth = 20
        Me.dgvrr.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.dgvrr.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Gold
        Me.dgvrr.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvrr.Size = New System.Drawing.Size(684, 362)
        Me.dgvrr.TabIndex = 449
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.HeaderText = "Delete"
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.Text = "Delete"
        Me.DataGridViewButtonColumn1.UseColumnTextForButtonValue = True
        '
        'proid
        '
        Me.proid.HeaderText = "TestCode"
        Me.proid.Name = "proid"
        Me.proid.ReadOnly = True
        '
        'rrname
        '
        Me.rrname.HeaderText = "---------"
        Me.rrname.Name = "rrname"
        '
        'rrsc
        '
        Me.rrsc.HeaderText = "sc"
        Me.rrsc.Name = "rrsc"
        '
        'hi
        '
        Me.hi.HeaderText = "hi"
        Me.hi.Name = "hi"
        '
        'low
        '
        Me.low.HeaderText = "low"
        Me.low.Name = "low"
        '
        'Edit
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = Nothing
        Me.Edit.DefaultCellStyle = DataGridViewCellStyle3
        Me.Edit.HeaderText = "Edit"
        Me.Edit.Name = "Edit"
        Me.Edit.Text = "Add Ref Range"
        Me.Edit.UseColumnTextForButtonValue = True
        Me.Edit.Visible = False
        '
        'Detete
        '
        Me.Detete.HeaderText = "Detete"
        Me.Detete.Name = "Detete"
        Me.Detete.Text = "Detete"
        Me.Detete.UseColumnTextForButtonValue = True
        '
        'Column1
        '
        Me.Column1.HeaderText = "Add Sugg."
        Me.Column1.Name = "Column1"
        Me.Column1.Text = "Add Sugg."
        Me.Column1.UseColumnTextForButtonValue = True
        Me.Column1.Visible = False
        '
        'val1
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.val1.DefaultCellStyle = DataGridViewCellStyle1
        Me.val1.HeaderText = "Test Name"
        Me.val1.Name = "val1"
        '
        'val2
        '
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.val2.DefaultCellStyle = DataGridViewCellStyle9
        Me.val2.HeaderText = "Specimen"
        Me.val2.Name = "val2"
        '
        'val3
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        Me.val3.DefaultCellStyle = DataGridViewCellStyle5
        Me.val3.HeaderText = "Default V."
        Me.val3.Name = "val3"
        '
        'val4
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.val4.DefaultCellStyle = DataGridViewCellStyle10
        Me.val4.HeaderText = "Unit"
        Me.val4.Name = "val4"
        '
        'val5
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.val5.DefaultCellStyle = DataGridViewCellStyle11
        Me.val5.HeaderText = "Ref. Range"
        Me.val5.Name = "val5"
        '
        'min
        '
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = "0"
        Me.min.DefaultCellStyle = DataGridViewCellStyle12
        Me.min.HeaderText = "Min Range"
        Me.min.Name = "min"
        '
        'max
        '
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = "0"
        Me.max.DefaultCellStyle = DataGridViewCellStyle13
        Me.max.HeaderText = "Max Range"
        Me.max.Name = "max"
        '
        'mf
        '
        Me.mf.HeaderText = "M/F"
        Me.mf.Name = "mf"
        Me.mf.Visible = False
        '
        'testcode
        '
        Me.testcode.HeaderText = "Testcode"
        Me.testcode.Name = "testcode"
        '
        'method
        '
        Me.method.HeaderText = "Method"
        Me.method.Name = "method"
        '
        'frmProductEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(918, 611)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmProductEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test Entry"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.dgvrr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtopbal As System.Windows.Forms.TextBox
    Friend WithEvents txtprice As System.Windows.Forms.TextBox
    Friend WithEvents txtdesc As System.Windows.Forms.TextBox
    Friend WithEvents txthsn As System.Windows.Forms.TextBox
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbgst As System.Windows.Forms.ComboBox
    Friend WithEvents cmbunit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbtype As System.Windows.Forms.ComboBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents txtchk As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents txtheading As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtmethod As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtval7 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtval6 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtval5 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtval4 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtval3 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtval2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtval1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnadd As System.Windows.Forms.Button
    Friend WithEvents txtproid As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtsuggestion As System.Windows.Forms.TextBox
    Friend WithEvents btnadd_billing As System.Windows.Forms.Button
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbmf As System.Windows.Forms.ComboBox
    Friend WithEvents txttestcode As System.Windows.Forms.TextBox
    Friend WithEvents cmbtcode As System.Windows.Forms.ComboBox
    Friend WithEvents txtsc As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents tcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents test As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Abnormal As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtlow As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txthi As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtrrsc As System.Windows.Forms.TextBox
    Friend WithEvents cmbtestcode As System.Windows.Forms.ComboBox
    Friend WithEvents txtrr As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents dgvrr As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents proid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rrname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rrsc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents hi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents low As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtindv_method As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cbnewpage As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtcomment As System.Windows.Forms.RichTextBox
    Friend WithEvents Edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Detete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents val1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents val2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents val3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents val4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents val5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents min As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents max As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents testcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents method As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
