Partial Class frmSalesInvoiceEntry

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstpatient = New ListView()
        Me.lstdoctor = New ListView()
        Me.lstagent = New ListView()
        Me.GroupBox2 = New GroupBox()
        Me.lsttest = New ListView()
        Me.LinkLabel9 = New LinkLabel()
        Me.GroupBox5 = New GroupBox()
        Me.cmbpackage = New ComboBox()
        Me.txtaddpack = New Button()
        Me.btnpackclose = New Button()
        Me.txtpackagetest = New TextBox()
        Me.gbpricechange = New GroupBox()
        Me.Label27 = New Label()
        Me.txtprice = New TextBox()
        Me.btnchangerate = New Button()
        Me.LinkLabel8 = New LinkLabel()
        Me.txtdid = New TextBox()
        Me.Panel3 = New Panel()
        Me.Label30 = New Label()
        Me.LinkLabel11 = New LinkLabel()
        Me.Label29 = New Label()
        Me.txttdate = New DatePicker()
        Me.Label31 = New Label()
        Me.txttamount = New TextBox()
        Me.Label32 = New Label()
        Me.txttmode = New ComboBox()
        Me.Label33 = New Label()
        Me.txttremark = New TextBox()
        Me.Button8 = New Button()
        Me.LinkLabel6 = New LinkLabel()
        Me.txttid = New TextBox()
        Me.Button5 = New Button()
        Me.Button7 = New Button()
        Me.dgvt = New DataGridView()
        Me.gb3 = New GroupBox()
        Me.dgv3 = New DataGridView()
        Me.LinkLabel10 = New LinkLabel()
        Me.Panel1 = New Panel()
        Me.Label10 = New Label()
        Me.txtinvno = New TextBox()
        Me.Label11 = New Label()
        Me.txtdate = New DatePicker()
        Me.Label16 = New Label()
        Me.txtddate = New DatePicker()
        Me.Label17 = New Label()
        Me.txtupdatedon = New DatePicker()
        Me.cmbtitle = New ComboBox()
        Me.Label12 = New Label()
        Me.txtname = New TextBox()
        Me.Label7 = New Label()
        Me.txtfather = New TextBox()
        Me.Label8 = New Label()
        Me.cmbsex = New ComboBox()
        Me.Label21 = New Label()
        Me.txtage = New TextBox()
        Me.cmbdmy = New ComboBox()
        Me.Label13 = New Label()
        Me.txtmobile = New TextBox()
        Me.Label14 = New Label()
        Me.txtaddress = New TextBox()
        Me.LinkLabel2 = New LinkLabel()
        Me.LinkLabel1 = New LinkLabel()
        Me.Label3 = New Label()
        Me.txtdoctor = New TextBox()
        Me.LinkLabel13 = New LinkLabel()
        Me.lblagent = New Label()
        Me.txtagent = New TextBox()
        Me.GroupBox1 = New GroupBox()
        Me.Label15 = New Label()
        Me.txtproduct = New TextBox()
        Me.txtdesc = New TextBox()
        Me.txtunit = New TextBox()
        Me.btnadd = New Button()
        Me.LinkLabel5 = New LinkLabel()
        Me.LinkLabel7 = New LinkLabel()
        Me.txtproductid = New TextBox()
        Me.dgv = New DataGridView()
        Me.LinkLabel4 = New LinkLabel()
        Me.LinkLabel3 = New LinkLabel()
        Me.btnreprint = New Button()
        Me.Button10 = New Button()
        Me.Panel2 = New Panel()
        Me.Label18 = New Label()
        Me.txtsubtotal = New TextBox()
        Me.Label39 = New Label()
        Me.Label38 = New Label()
        Me.txtdue = New TextBox()
        Me.chktotaldiscount = New CheckBox()
        Me.txtdiscountper = New TextBox()
        Me.Label36 = New Label()
        Me.txtdisper = New TextBox()
        Me.Label19 = New Label()
        Me.txtdiscountamount = New TextBox()
        Me.Label37 = New Label()
        Me.txtothercharges = New TextBox()
        Me.Label20 = New Label()
        Me.txtgtotal = New TextBox()
        Me.Label40 = New Label()
        Me.Label22 = New Label()
        Me.txtpaidamount_main = New TextBox()
        Me.Label9 = New Label()
        Me.txtbalance = New TextBox()
        Me.lblpaymenttype = New Label()
        Me.cmbmode = New ComboBox()
        Me.Label26 = New Label()
        Me.txtremarks = New TextBox()
        Me.btnsave = New Button()
        Me.btnnew = New Button()
        Me.Button4 = New Button()
        Me.Button9 = New Button()
        Me.btnclose = New Button()
        Me.Panel5 = New Panel()
        Me.Label28 = New Label()
        Me.Label35 = New Label()
        Me.Panel4 = New Panel()
        Me.Label25 = New Label()
        Me.txtrepno = New TextBox()
        Me.Label23 = New Label()
        Me.txtheading = New TextBox()
        Me.Label24 = New Label()
        Me.txtmethod = New TextBox()
        Me.Label4 = New Label()
        Me.txtreportingdate = New DatePicker()
        Me.cbformula = New CheckBox()
        Me.cbnewpage = New CheckBox()
        Me.LinkLabel12 = New LinkLabel()
        Me.txtrepid = New TextBox()
        Me.txtbillingid = New TextBox()
        Me.txtproid = New TextBox()
        Me.txthsn = New TextBox()
        Me.dgv2 = New DataGridView()
        Me.Label1 = New Label()
        Me.txtcomment = New RichTextBox()
        Me.Button3 = New Button()
        Me.btnnext = New Button()
        Me.Label34 = New Label()
        Me.dgv4 = New DataGridView()
        Me.txtclientid = New TextBox()
        Me.txtid = New TextBox()
        Me.txtdocid = New TextBox()
        Me.txtagid = New TextBox()
        Me.txtupid = New TextBox()
        Me.txtagedays = New TextBox()
        Me.TextBox1 = New TextBox()
        Me.cmbgroup = New ComboBox()
        Me.Button1 = New Button()
        Me.Button2 = New Button()
        Me.Label2 = New Label()
        Me.Label5 = New Label()
        Me.id = New ColumnHeader()
        Me.Name1 = New ColumnHeader()
        Me.age = New ColumnHeader()
        Me.sex = New ColumnHeader()
        Me.Mobile = New ColumnHeader()
        Me.ColumnHeader8 = New ColumnHeader()
        Me.ColumnHeader1 = New ColumnHeader()
        Me.ColumnHeader3 = New ColumnHeader()
        Me.ColumnHeader4 = New ColumnHeader()
        Me.doc = New ColumnHeader()
        Me.ColumnHeader2 = New ColumnHeader()
        Me.ColumnHeader5 = New ColumnHeader()
        Me.Delete = New DataGridViewButtonColumn()
        Me.prt = New DataGridViewButtonColumn()
        Me.slt = New DataGridViewCheckBoxColumn()
        Me.productid = New DataGridViewTextBoxColumn()
        Me.did = New DataGridViewTextBoxColumn()
        Me.ProductName = New DataGridViewTextBoxColumn()
        Me.[type] = New DataGridViewTextBoxColumn()
        Me.price = New DataGridViewTextBoxColumn()
        Me.reporting = New DataGridViewTextBoxColumn()
        Me.unit = New DataGridViewTextBoxColumn()
        Me.Bold = New DataGridViewCheckBoxColumn()
        Me.Detete = New DataGridViewButtonColumn()
        Me.val1 = New DataGridViewTextBoxColumn()
        Me.val2 = New DataGridViewTextBoxColumn()
        Me.val3 = New DataGridViewTextBoxColumn()
        Me.val4 = New DataGridViewTextBoxColumn()
        Me.val5 = New DataGridViewTextBoxColumn()
        Me.min = New DataGridViewTextBoxColumn()
        Me.max = New DataGridViewTextBoxColumn()
        Me.testcode = New DataGridViewTextBoxColumn()
        Me.method = New DataGridViewTextBoxColumn()
        Me.Column1 = New DataGridViewTextBoxColumn()
        Me.Column2 = New DataGridViewTextBoxColumn()
        Me.Column3 = New DataGridViewTextBoxColumn()
        Me.tedit = New DataGridViewButtonColumn()
        Me.DataGridViewButtonColumn3 = New DataGridViewButtonColumn()
        Me.tid = New DataGridViewTextBoxColumn()
        Me.tdate = New DataGridViewTextBoxColumn()
        Me.tamount = New DataGridViewTextBoxColumn()
        Me.tmode = New DataGridViewTextBoxColumn()
        Me.tremark = New DataGridViewTextBoxColumn()
        Me.tuserid = New DataGridViewTextBoxColumn()
        Me.productid1 = New DataGridViewTextBoxColumn()
        Me.did1 = New DataGridViewTextBoxColumn()
        Me.productname1 = New DataGridViewTextBoxColumn()
        Me.description1 = New DataGridViewTextBoxColumn()
        Me.price1 = New DataGridViewTextBoxColumn()
        Me.reporting1 = New DataGridViewTextBoxColumn()
        Me.unit1 = New DataGridViewTextBoxColumn()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.gbpricechange.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.gb3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'lstpatient
        Me.lstpatient.Visible = False
        Me.lstpatient.Columns.AddRange(New ColumnHeader() {Me.id, Me.Name1, Me.age, Me.sex, Me.Mobile})
        Me.lstpatient.FullRowSelect = True
        Me.lstpatient.HideSelection = False
        Me.lstpatient.View = View.Details
        Me.lstpatient.Location = New Point(135, 65)
        Me.lstpatient.Name = "lstpatient"
        Me.lstpatient.Size = New Size(520, 160)
        'lstdoctor
        Me.lstdoctor.Visible = False
        Me.lstdoctor.Columns.AddRange(New ColumnHeader() {Me.ColumnHeader4, Me.doc})
        Me.lstdoctor.FullRowSelect = True
        Me.lstdoctor.HideSelection = False
        Me.lstdoctor.View = View.Details
        Me.lstdoctor.Location = New Point(75, 125)
        Me.lstdoctor.Name = "lstdoctor"
        Me.lstdoctor.Size = New Size(300, 150)
        'lstagent
        Me.lstagent.Visible = False
        Me.lstagent.Columns.AddRange(New ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader5})
        Me.lstagent.FullRowSelect = True
        Me.lstagent.HideSelection = False
        Me.lstagent.View = View.Details
        Me.lstagent.Location = New Point(555, 125)
        Me.lstagent.Name = "lstagent"
        Me.lstagent.Size = New Size(250, 150)
        'GroupBox2
        Me.GroupBox2.Visible = False
        Me.GroupBox2.Controls.Add(Me.lsttest)
        Me.GroupBox2.Controls.Add(Me.LinkLabel9)
        Me.GroupBox2.Location = New Point(60, 180)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New Size(480, 220)
        Me.GroupBox2.Text = "Tests"
        'lsttest
        Me.lsttest.Columns.AddRange(New ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader1, Me.ColumnHeader3})
        Me.lsttest.FullRowSelect = True
        Me.lsttest.HideSelection = False
        Me.lsttest.View = View.Details
        Me.lsttest.Location = New Point(6, 20)
        Me.lsttest.Name = "lsttest"
        Me.lsttest.Size = New Size(468, 170)
        'LinkLabel9
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.Location = New Point(420, 196)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Text = "Close"
        'GroupBox5
        Me.GroupBox5.Visible = False
        Me.GroupBox5.Controls.Add(Me.cmbpackage)
        Me.GroupBox5.Controls.Add(Me.txtaddpack)
        Me.GroupBox5.Controls.Add(Me.btnpackclose)
        Me.GroupBox5.Controls.Add(Me.txtpackagetest)
        Me.GroupBox5.Location = New Point(600, 180)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New Size(300, 110)
        Me.GroupBox5.Text = "Package"
        'cmbpackage
        Me.cmbpackage.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbpackage.Location = New Point(10, 25)
        Me.cmbpackage.Name = "cmbpackage"
        Me.cmbpackage.Size = New Size(280, 21)
        'txtaddpack
        Me.txtaddpack.Location = New Point(10, 60)
        Me.txtaddpack.Name = "txtaddpack"
        Me.txtaddpack.Size = New Size(110, 27)
        Me.txtaddpack.Text = "Add Package"
        'btnpackclose
        Me.btnpackclose.Location = New Point(130, 60)
        Me.btnpackclose.Name = "btnpackclose"
        Me.btnpackclose.Size = New Size(80, 27)
        Me.btnpackclose.Text = "Close"
        'txtpackagetest
        Me.txtpackagetest.Visible = False
        Me.txtpackagetest.Location = New Point(220, 62)
        Me.txtpackagetest.Name = "txtpackagetest"
        Me.txtpackagetest.Size = New Size(60, 20)
        'gbpricechange
        Me.gbpricechange.Visible = False
        Me.gbpricechange.Controls.Add(Me.Label27)
        Me.gbpricechange.Controls.Add(Me.txtprice)
        Me.gbpricechange.Controls.Add(Me.btnchangerate)
        Me.gbpricechange.Controls.Add(Me.LinkLabel8)
        Me.gbpricechange.Controls.Add(Me.txtdid)
        Me.gbpricechange.Location = New Point(500, 300)
        Me.gbpricechange.Name = "gbpricechange"
        Me.gbpricechange.Size = New Size(300, 100)
        Me.gbpricechange.Text = "Rate Change"
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New Point(10, 30)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Rate"
        'txtprice
        Me.txtprice.ReadOnly = True
        Me.txtprice.Location = New Point(60, 27)
        Me.txtprice.Name = "txtprice"
        Me.txtprice.Size = New Size(100, 20)
        'btnchangerate
        Me.btnchangerate.Location = New Point(170, 25)
        Me.btnchangerate.Name = "btnchangerate"
        Me.btnchangerate.Size = New Size(110, 27)
        Me.btnchangerate.Text = "Change Rate"
        'LinkLabel8
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Location = New Point(240, 70)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Text = "Close"
        'txtdid
        Me.txtdid.Visible = False
        Me.txtdid.Location = New Point(60, 65)
        Me.txtdid.Name = "txtdid"
        Me.txtdid.Size = New Size(60, 20)
        'Panel3
        Me.Panel3.Visible = False
        Me.Panel3.BorderStyle = BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.LinkLabel11)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.txttdate)
        Me.Panel3.Controls.Add(Me.Label31)
        Me.Panel3.Controls.Add(Me.txttamount)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.txttmode)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.txttremark)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Controls.Add(Me.LinkLabel6)
        Me.Panel3.Controls.Add(Me.txttid)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.dgvt)
        Me.Panel3.Location = New Point(300, 150)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New Size(700, 320)
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Location = New Point(10, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.Text = "Receipts"
        'LinkLabel11
        Me.LinkLabel11.AutoSize = True
        Me.LinkLabel11.Location = New Point(640, 8)
        Me.LinkLabel11.Name = "LinkLabel11"
        Me.LinkLabel11.Text = "Close"
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Location = New Point(10, 38)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Date"
        'txttdate
        Me.txttdate.CustomFormat = "yyyy-MM-dd HH:mm"
        Me.txttdate.Format = DateTimePickerFormat.Custom
        Me.txttdate.Location = New Point(60, 35)
        Me.txttdate.Name = "txttdate"
        Me.txttdate.Size = New Size(170, 20)
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Location = New Point(240, 38)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Amount"
        'txttamount
        Me.txttamount.Location = New Point(300, 35)
        Me.txttamount.Name = "txttamount"
        Me.txttamount.Size = New Size(90, 20)
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Location = New Point(400, 38)
        Me.Label32.Name = "Label32"
        Me.Label32.Text = "Mode"
        'txttmode
        Me.txttmode.Location = New Point(445, 35)
        Me.txttmode.Name = "txttmode"
        Me.txttmode.Size = New Size(100, 21)
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Location = New Point(10, 68)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Remark"
        'txttremark
        Me.txttremark.Location = New Point(70, 65)
        Me.txttremark.Name = "txttremark"
        Me.txttremark.Size = New Size(320, 20)
        'Button8
        Me.Button8.Location = New Point(400, 63)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New Size(80, 27)
        Me.Button8.Text = "Save"
        'LinkLabel6
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Location = New Point(490, 68)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Text = "New"
        'txttid
        Me.txttid.Visible = False
        Me.txttid.Location = New Point(550, 65)
        Me.txttid.Name = "txttid"
        Me.txttid.Size = New Size(50, 20)
        'Button5
        Me.Button5.Visible = False
        Me.Button5.Location = New Point(600, 63)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New Size(40, 27)
        Me.Button5.Text = "Button5"
        'Button7
        Me.Button7.Visible = False
        Me.Button7.Location = New Point(645, 63)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New Size(40, 27)
        Me.Button7.Text = "Button7"
        'dgvt
        Me.dgvt.AllowUserToAddRows = False
        Me.dgvt.Columns.AddRange(New DataGridViewColumn() {Me.tedit, Me.DataGridViewButtonColumn3, Me.tid, Me.tdate, Me.tamount, Me.tmode, Me.tremark, Me.tuserid})
        Me.dgvt.RowHeadersVisible = False
        Me.dgvt.ReadOnly = True
        Me.dgvt.Location = New Point(10, 100)
        Me.dgvt.Name = "dgvt"
        Me.dgvt.Size = New Size(680, 210)
        'gb3
        Me.gb3.Visible = False
        Me.gb3.Controls.Add(Me.dgv3)
        Me.gb3.Controls.Add(Me.LinkLabel10)
        Me.gb3.Location = New Point(1010, 535)
        Me.gb3.Name = "gb3"
        Me.gb3.Size = New Size(325, 200)
        Me.gb3.Text = "Suggestions"
        'dgv3
        Me.dgv3.AllowUserToAddRows = False
        Me.dgv3.Columns.AddRange(New DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.dgv3.RowHeadersVisible = False
        Me.dgv3.ReadOnly = True
        Me.dgv3.Location = New Point(6, 20)
        Me.dgv3.Name = "dgv3"
        Me.dgv3.Size = New Size(313, 150)
        'LinkLabel10
        Me.LinkLabel10.AutoSize = True
        Me.LinkLabel10.Location = New Point(270, 176)
        Me.LinkLabel10.Name = "LinkLabel10"
        Me.LinkLabel10.Text = "Close"
        'Panel1
        Me.Panel1.BorderStyle = BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtinvno)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtdate)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txtddate)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtupdatedon)
        Me.Panel1.Controls.Add(Me.cmbtitle)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtname)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtfather)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.cmbsex)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.txtage)
        Me.Panel1.Controls.Add(Me.cmbdmy)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtmobile)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtaddress)
        Me.Panel1.Controls.Add(Me.LinkLabel2)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtdoctor)
        Me.Panel1.Controls.Add(Me.LinkLabel13)
        Me.Panel1.Controls.Add(Me.lblagent)
        Me.Panel1.Controls.Add(Me.txtagent)
        Me.Panel1.Location = New Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New Size(1330, 125)
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New Point(8, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Bill No."
        'txtinvno
        Me.txtinvno.Location = New Point(70, 7)
        Me.txtinvno.Name = "txtinvno"
        Me.txtinvno.Size = New Size(90, 20)
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New Point(175, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Date"
        'txtdate
        Me.txtdate.CustomFormat = "yyyy-MM-dd HH:mm"
        Me.txtdate.Format = DateTimePickerFormat.Custom
        Me.txtdate.Location = New Point(215, 7)
        Me.txtdate.Name = "txtdate"
        Me.txtdate.Size = New Size(170, 20)
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New Point(395, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Delivery"
        'txtddate
        Me.txtddate.CustomFormat = "yyyy-MM-dd HH:mm"
        Me.txtddate.Format = DateTimePickerFormat.Custom
        Me.txtddate.Location = New Point(460, 7)
        Me.txtddate.Name = "txtddate"
        Me.txtddate.Size = New Size(170, 20)
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New Point(640, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Updated On"
        'txtupdatedon
        Me.txtupdatedon.CustomFormat = "yyyy-MM-dd HH:mm"
        Me.txtupdatedon.Format = DateTimePickerFormat.Custom
        Me.txtupdatedon.Location = New Point(725, 7)
        Me.txtupdatedon.Name = "txtupdatedon"
        Me.txtupdatedon.Size = New Size(170, 20)
        'cmbtitle
        Me.cmbtitle.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbtitle.Items.AddRange(New Object() {"MR.", "MRS.", "MS.", "MISS", "MAST.", "BABY", "SHRI", "SMT.", "DR."})
        Me.cmbtitle.Location = New Point(8, 36)
        Me.cmbtitle.Name = "cmbtitle"
        Me.cmbtitle.Size = New Size(70, 21)
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New Point(85, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Name"
        'txtname
        Me.txtname.Location = New Point(130, 36)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New Size(220, 20)
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New Point(360, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Father / Husband"
        'txtfather
        Me.txtfather.Location = New Point(470, 36)
        Me.txtfather.Name = "txtfather"
        Me.txtfather.Size = New Size(180, 20)
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New Point(660, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Sex"
        'cmbsex
        Me.cmbsex.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbsex.Items.AddRange(New Object() {"Male", "Female", "Other"})
        Me.cmbsex.Location = New Point(695, 36)
        Me.cmbsex.Name = "cmbsex"
        Me.cmbsex.Size = New Size(80, 21)
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New Point(785, 39)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Age"
        'txtage
        Me.txtage.Location = New Point(820, 36)
        Me.txtage.Name = "txtage"
        Me.txtage.Size = New Size(50, 20)
        'cmbdmy
        Me.cmbdmy.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbdmy.Items.AddRange(New Object() {"Years", "Months", "Days"})
        Me.cmbdmy.Location = New Point(875, 36)
        Me.cmbdmy.Name = "cmbdmy"
        Me.cmbdmy.Size = New Size(80, 21)
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New Point(8, 69)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Mobile"
        'txtmobile
        Me.txtmobile.Location = New Point(70, 66)
        Me.txtmobile.Name = "txtmobile"
        Me.txtmobile.Size = New Size(140, 20)
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New Point(220, 69)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Address"
        'txtaddress
        Me.txtaddress.Location = New Point(285, 66)
        Me.txtaddress.Name = "txtaddress"
        Me.txtaddress.Size = New Size(365, 20)
        'LinkLabel2
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New Point(660, 69)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Text = "Fill Address"
        'LinkLabel1
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New Point(750, 69)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Text = "Edit Patient"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New Point(8, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Ref. By"
        'txtdoctor
        Me.txtdoctor.Location = New Point(70, 95)
        Me.txtdoctor.Name = "txtdoctor"
        Me.txtdoctor.Size = New Size(280, 20)
        'LinkLabel13
        Me.LinkLabel13.AutoSize = True
        Me.LinkLabel13.Location = New Point(360, 98)
        Me.LinkLabel13.Name = "LinkLabel13"
        Me.LinkLabel13.Text = "Add New Doctor"
        'lblagent
        Me.lblagent.AutoSize = True
        Me.lblagent.Visible = False
        Me.lblagent.Location = New Point(480, 98)
        Me.lblagent.Name = "lblagent"
        Me.lblagent.Text = "Associate"
        'txtagent
        Me.txtagent.Visible = False
        Me.txtagent.Location = New Point(550, 95)
        Me.txtagent.Name = "txtagent"
        Me.txtagent.Size = New Size(200, 20)
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtproduct)
        Me.GroupBox1.Controls.Add(Me.txtdesc)
        Me.GroupBox1.Controls.Add(Me.txtunit)
        Me.GroupBox1.Controls.Add(Me.btnadd)
        Me.GroupBox1.Controls.Add(Me.LinkLabel5)
        Me.GroupBox1.Controls.Add(Me.LinkLabel7)
        Me.GroupBox1.Controls.Add(Me.txtproductid)
        Me.GroupBox1.Controls.Add(Me.dgv)
        Me.GroupBox1.Controls.Add(Me.LinkLabel4)
        Me.GroupBox1.Controls.Add(Me.LinkLabel3)
        Me.GroupBox1.Controls.Add(Me.btnreprint)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Location = New Point(5, 135)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New Size(800, 330)
        Me.GroupBox1.Text = "Tests"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New Point(10, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Test"
        'txtproduct
        Me.txtproduct.Location = New Point(55, 22)
        Me.txtproduct.Name = "txtproduct"
        Me.txtproduct.Size = New Size(300, 20)
        'txtdesc
        Me.txtdesc.Location = New Point(360, 22)
        Me.txtdesc.Name = "txtdesc"
        Me.txtdesc.Size = New Size(150, 20)
        'txtunit
        Me.txtunit.Location = New Point(515, 22)
        Me.txtunit.Name = "txtunit"
        Me.txtunit.Size = New Size(80, 20)
        'btnadd
        Me.btnadd.Location = New Point(600, 20)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New Size(60, 27)
        Me.btnadd.Text = "Add"
        'LinkLabel5
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New Point(670, 25)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Text = "Package"
        'LinkLabel7
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Location = New Point(725, 25)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Text = "Test Master"
        'txtproductid
        Me.txtproductid.Visible = False
        Me.txtproductid.Location = New Point(600, 50)
        Me.txtproductid.Name = "txtproductid"
        Me.txtproductid.Size = New Size(50, 20)
        'dgv
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.Columns.AddRange(New DataGridViewColumn() {Me.Delete, Me.prt, Me.slt, Me.productid, Me.did, Me.ProductName, Me.[type], Me.price, Me.reporting, Me.unit})
        Me.dgv.RowHeadersVisible = False
        Me.dgv.Location = New Point(10, 55)
        Me.dgv.Name = "dgv"
        Me.dgv.Size = New Size(780, 230)
        'LinkLabel4
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New Point(10, 295)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Text = "Select All"
        'LinkLabel3
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New Point(80, 295)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Text = "Clear Selection"
        'btnreprint
        Me.btnreprint.Location = New Point(190, 290)
        Me.btnreprint.Name = "btnreprint"
        Me.btnreprint.Size = New Size(110, 27)
        Me.btnreprint.Text = "Print Selected"
        'Button10
        Me.Button10.Location = New Point(305, 290)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New Size(110, 27)
        Me.Button10.Text = "Report Entry"
        'Panel2
        Me.Panel2.BorderStyle = BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.txtsubtotal)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.txtdue)
        Me.Panel2.Controls.Add(Me.chktotaldiscount)
        Me.Panel2.Controls.Add(Me.txtdiscountper)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.txtdisper)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.txtdiscountamount)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.txtothercharges)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.txtgtotal)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.txtpaidamount_main)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txtbalance)
        Me.Panel2.Controls.Add(Me.lblpaymenttype)
        Me.Panel2.Controls.Add(Me.cmbmode)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.txtremarks)
        Me.Panel2.Location = New Point(810, 135)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New Size(525, 330)
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New Point(10, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Sub Total"
        'txtsubtotal
        Me.txtsubtotal.ReadOnly = True
        Me.txtsubtotal.Location = New Point(130, 9)
        Me.txtsubtotal.Name = "txtsubtotal"
        Me.txtsubtotal.Size = New Size(120, 20)
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Location = New Point(255, 12)
        Me.Label39.Name = "Label39"
        Me.Label39.Text = "(Rs.)"
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Location = New Point(300, 12)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Due"
        'txtdue
        Me.txtdue.Location = New Point(340, 9)
        Me.txtdue.Name = "txtdue"
        Me.txtdue.Size = New Size(80, 20)
        'chktotaldiscount
        Me.chktotaldiscount.Location = New Point(10, 40)
        Me.chktotaldiscount.Name = "chktotaldiscount"
        Me.chktotaldiscount.Size = New Size(110, 24)
        Me.chktotaldiscount.Text = "Discount %"
        'txtdiscountper
        Me.txtdiscountper.Visible = False
        Me.txtdiscountper.Location = New Point(130, 39)
        Me.txtdiscountper.Name = "txtdiscountper"
        Me.txtdiscountper.Size = New Size(60, 20)
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Location = New Point(10, 72)
        Me.Label36.Name = "Label36"
        Me.Label36.Text = "Discount %"
        'txtdisper
        Me.txtdisper.Location = New Point(130, 69)
        Me.txtdisper.Name = "txtdisper"
        Me.txtdisper.Size = New Size(60, 20)
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New Point(10, 102)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Discount Amt."
        'txtdiscountamount
        Me.txtdiscountamount.Location = New Point(130, 99)
        Me.txtdiscountamount.Name = "txtdiscountamount"
        Me.txtdiscountamount.Size = New Size(120, 20)
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Location = New Point(10, 132)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Other Charges"
        'txtothercharges
        Me.txtothercharges.Location = New Point(130, 129)
        Me.txtothercharges.Name = "txtothercharges"
        Me.txtothercharges.Size = New Size(120, 20)
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Location = New Point(10, 162)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Total"
        'txtgtotal
        Me.txtgtotal.ReadOnly = True
        Me.txtgtotal.Location = New Point(130, 159)
        Me.txtgtotal.Name = "txtgtotal"
        Me.txtgtotal.Size = New Size(120, 20)
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Location = New Point(255, 162)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "(Rs.)"
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Location = New Point(10, 192)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Paid"
        'txtpaidamount_main
        Me.txtpaidamount_main.Location = New Point(130, 189)
        Me.txtpaidamount_main.Name = "txtpaidamount_main"
        Me.txtpaidamount_main.Size = New Size(120, 20)
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New Point(10, 222)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Balance"
        'txtbalance
        Me.txtbalance.ReadOnly = True
        Me.txtbalance.Location = New Point(130, 219)
        Me.txtbalance.Name = "txtbalance"
        Me.txtbalance.Size = New Size(120, 20)
        'lblpaymenttype
        Me.lblpaymenttype.AutoSize = True
        Me.lblpaymenttype.Location = New Point(10, 252)
        Me.lblpaymenttype.Name = "lblpaymenttype"
        Me.lblpaymenttype.Text = "Payment Mode"
        'cmbmode
        Me.cmbmode.Items.AddRange(New Object() {"Cash", "Card", "UPI", "Cheque"})
        Me.cmbmode.Location = New Point(130, 249)
        Me.cmbmode.Name = "cmbmode"
        Me.cmbmode.Size = New Size(120, 21)
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Location = New Point(10, 282)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Remarks"
        'txtremarks
        Me.txtremarks.Location = New Point(130, 279)
        Me.txtremarks.Name = "txtremarks"
        Me.txtremarks.Size = New Size(380, 20)
        'btnsave
        Me.btnsave.Location = New Point(810, 470)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New Size(90, 30)
        Me.btnsave.Text = "Save"
        'btnnew
        Me.btnnew.Location = New Point(905, 470)
        Me.btnnew.Name = "btnnew"
        Me.btnnew.Size = New Size(90, 30)
        Me.btnnew.Text = "New"
        'Button4
        Me.Button4.Location = New Point(1000, 470)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New Size(90, 30)
        Me.Button4.Text = "Print Bill"
        'Button9
        Me.Button9.Location = New Point(1095, 470)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New Size(90, 30)
        Me.Button9.Text = "Receipts"
        'btnclose
        Me.btnclose.Location = New Point(1190, 470)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New Size(90, 30)
        Me.btnclose.Text = "Close"
        'Panel5
        Me.Panel5.Controls.Add(Me.Label28)
        Me.Panel5.Controls.Add(Me.Label35)
        Me.Panel5.Location = New Point(5, 505)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New Size(1330, 28)
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New Point(5, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Report Entry"
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Location = New Point(150, 6)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Ctrl+R first report, Ctrl+S save and next, Ctrl+P save and print, Ctrl+N new bill"
        'Panel4
        Me.Panel4.BorderStyle = BorderStyle.FixedSingle
        Me.Panel4.Enabled = False
        Me.Panel4.Controls.Add(Me.Label25)
        Me.Panel4.Controls.Add(Me.txtrepno)
        Me.Panel4.Controls.Add(Me.Label23)
        Me.Panel4.Controls.Add(Me.txtheading)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Controls.Add(Me.txtmethod)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.txtreportingdate)
        Me.Panel4.Controls.Add(Me.cbformula)
        Me.Panel4.Controls.Add(Me.cbnewpage)
        Me.Panel4.Controls.Add(Me.LinkLabel12)
        Me.Panel4.Controls.Add(Me.txtrepid)
        Me.Panel4.Controls.Add(Me.txtbillingid)
        Me.Panel4.Controls.Add(Me.txtproid)
        Me.Panel4.Controls.Add(Me.txthsn)
        Me.Panel4.Controls.Add(Me.dgv2)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.txtcomment)
        Me.Panel4.Controls.Add(Me.Button3)
        Me.Panel4.Controls.Add(Me.btnnext)
        Me.Panel4.Location = New Point(5, 535)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New Size(1000, 320)
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New Point(10, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Report No."
        'txtrepno
        Me.txtrepno.Location = New Point(90, 7)
        Me.txtrepno.Name = "txtrepno"
        Me.txtrepno.Size = New Size(70, 20)
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New Point(170, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Heading"
        'txtheading
        Me.txtheading.Location = New Point(235, 7)
        Me.txtheading.Name = "txtheading"
        Me.txtheading.Size = New Size(300, 20)
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New Point(545, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Method"
        'txtmethod
        Me.txtmethod.Location = New Point(605, 7)
        Me.txtmethod.Name = "txtmethod"
        Me.txtmethod.Size = New Size(200, 20)
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New Point(815, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Date"
        'txtreportingdate
        Me.txtreportingdate.CustomFormat = "yyyy-MM-dd HH:mm"
        Me.txtreportingdate.Format = DateTimePickerFormat.Custom
        Me.txtreportingdate.Location = New Point(855, 7)
        Me.txtreportingdate.Name = "txtreportingdate"
        Me.txtreportingdate.Size = New Size(135, 20)
        'cbformula
        Me.cbformula.Location = New Point(10, 36)
        Me.cbformula.Name = "cbformula"
        Me.cbformula.Size = New Size(120, 24)
        Me.cbformula.Text = "Stop Formula"
        'cbnewpage
        Me.cbnewpage.Location = New Point(135, 36)
        Me.cbnewpage.Name = "cbnewpage"
        Me.cbnewpage.Size = New Size(100, 24)
        Me.cbnewpage.Text = "New Page"
        'LinkLabel12
        Me.LinkLabel12.AutoSize = True
        Me.LinkLabel12.Location = New Point(240, 40)
        Me.LinkLabel12.Name = "LinkLabel12"
        Me.LinkLabel12.Text = "Edit Test"
        'txtrepid
        Me.txtrepid.Visible = False
        Me.txtrepid.Location = New Point(320, 36)
        Me.txtrepid.Name = "txtrepid"
        Me.txtrepid.Size = New Size(50, 20)
        'txtbillingid
        Me.txtbillingid.Visible = False
        Me.txtbillingid.Location = New Point(375, 36)
        Me.txtbillingid.Name = "txtbillingid"
        Me.txtbillingid.Size = New Size(50, 20)
        'txtproid
        Me.txtproid.Visible = False
        Me.txtproid.Location = New Point(430, 36)
        Me.txtproid.Name = "txtproid"
        Me.txtproid.Size = New Size(50, 20)
        'txthsn
        Me.txthsn.Visible = False
        Me.txthsn.Location = New Point(485, 36)
        Me.txthsn.Name = "txthsn"
        Me.txthsn.Size = New Size(50, 20)
        'dgv2
        Me.dgv2.AllowUserToAddRows = False
        Me.dgv2.Columns.AddRange(New DataGridViewColumn() {Me.Bold, Me.Detete, Me.val1, Me.val2, Me.val3, Me.val4, Me.val5, Me.min, Me.max, Me.testcode, Me.method})
        Me.dgv2.RowHeadersVisible = False
        Me.dgv2.Location = New Point(10, 62)
        Me.dgv2.Name = "dgv2"
        Me.dgv2.Size = New Size(980, 170)
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New Point(10, 240)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Comment"
        'txtcomment
        Me.txtcomment.Location = New Point(80, 237)
        Me.txtcomment.Name = "txtcomment"
        Me.txtcomment.Size = New Size(700, 75)
        'Button3
        Me.Button3.Location = New Point(790, 237)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New Size(95, 30)
        Me.Button3.Text = "Save && Print"
        'btnnext
        Me.btnnext.Location = New Point(890, 237)
        Me.btnnext.Name = "btnnext"
        Me.btnnext.Size = New Size(95, 30)
        Me.btnnext.Text = "Save && Next"
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Location = New Point(1010, 540)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Tests of the bill"
        'dgv4
        Me.dgv4.AllowUserToAddRows = False
        Me.dgv4.Columns.AddRange(New DataGridViewColumn() {Me.productid1, Me.did1, Me.productname1, Me.description1, Me.price1, Me.reporting1, Me.unit1})
        Me.dgv4.RowHeadersVisible = False
        Me.dgv4.ReadOnly = True
        Me.dgv4.Location = New Point(1010, 560)
        Me.dgv4.Name = "dgv4"
        Me.dgv4.Size = New Size(325, 295)
        'txtclientid
        Me.txtclientid.Visible = False
        Me.txtclientid.Location = New Point(0, 0)
        Me.txtclientid.Name = "txtclientid"
        Me.txtclientid.Size = New Size(20, 20)
        'txtid
        Me.txtid.Visible = False
        Me.txtid.Location = New Point(0, 0)
        Me.txtid.Name = "txtid"
        Me.txtid.Size = New Size(20, 20)
        'txtdocid
        Me.txtdocid.Visible = False
        Me.txtdocid.Location = New Point(0, 0)
        Me.txtdocid.Name = "txtdocid"
        Me.txtdocid.Size = New Size(20, 20)
        'txtagid
        Me.txtagid.Visible = False
        Me.txtagid.Location = New Point(0, 0)
        Me.txtagid.Name = "txtagid"
        Me.txtagid.Size = New Size(20, 20)
        'txtupid
        Me.txtupid.Visible = False
        Me.txtupid.Location = New Point(0, 0)
        Me.txtupid.Name = "txtupid"
        Me.txtupid.Size = New Size(20, 20)
        'txtagedays
        Me.txtagedays.Visible = False
        Me.txtagedays.Location = New Point(0, 0)
        Me.txtagedays.Name = "txtagedays"
        Me.txtagedays.Size = New Size(20, 20)
        'TextBox1
        Me.TextBox1.Visible = False
        Me.TextBox1.Location = New Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Size(20, 20)
        'cmbgroup
        Me.cmbgroup.Visible = False
        Me.cmbgroup.Location = New Point(0, 0)
        Me.cmbgroup.Name = "cmbgroup"
        Me.cmbgroup.Size = New Size(20, 21)
        'Button1
        Me.Button1.Visible = False
        Me.Button1.Location = New Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New Size(20, 20)
        Me.Button1.Text = "Button1"
        'Button2
        Me.Button2.Visible = False
        Me.Button2.Location = New Point(0, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New Size(20, 20)
        Me.Button2.Text = "Button2"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Visible = False
        Me.Label2.Location = New Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Label2"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Visible = False
        Me.Label5.Location = New Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Label5"
        Me.id.Text = "Id"
        Me.id.Width = 60
        Me.Name1.Text = "Name"
        Me.Name1.Width = 180
        Me.age.Text = "Age"
        Me.age.Width = 50
        Me.sex.Text = "Sex"
        Me.sex.Width = 70
        Me.Mobile.Text = "Mobile"
        Me.Mobile.Width = 110
        Me.ColumnHeader8.Text = "Test Id"
        Me.ColumnHeader8.Width = 60
        Me.ColumnHeader1.Text = "Test Name"
        Me.ColumnHeader1.Width = 300
        Me.ColumnHeader3.Text = "Price"
        Me.ColumnHeader3.Width = 80
        Me.ColumnHeader4.Text = "Id"
        Me.ColumnHeader4.Width = 50
        Me.doc.Text = "Doctor"
        Me.doc.Width = 220
        Me.ColumnHeader2.Text = "Id"
        Me.ColumnHeader2.Width = 50
        Me.ColumnHeader5.Text = "Associate"
        Me.ColumnHeader5.Width = 170
        Me.Delete.Text = "X"
        Me.Delete.UseColumnTextForButtonValue = True
        Me.Delete.Visible = False
        Me.Delete.HeaderText = "Delete"
        Me.Delete.Name = "Delete"
        Me.prt.Text = "Report"
        Me.prt.UseColumnTextForButtonValue = True
        Me.prt.Visible = False
        Me.prt.HeaderText = "Report"
        Me.prt.Name = "prt"
        Me.slt.HeaderText = "Select"
        Me.slt.Name = "slt"
        Me.productid.HeaderText = "Test Id"
        Me.productid.Name = "productid"
        Me.did.Visible = False
        Me.did.HeaderText = "did"
        Me.did.Name = "did"
        Me.ProductName.HeaderText = "Test Name"
        Me.ProductName.Name = "ProductName"
        Me.[type].HeaderText = "Type"
        Me.[type].Name = "type"
        Me.price.HeaderText = "Price"
        Me.price.Name = "price"
        Me.reporting.ReadOnly = True
        Me.reporting.HeaderText = "Reporting"
        Me.reporting.Name = "reporting"
        Me.unit.HeaderText = "Code"
        Me.unit.Name = "unit"
        Me.Bold.TrueValue = "1"
        Me.Bold.FalseValue = "0"
        Me.Bold.HeaderText = "Abnormal"
        Me.Bold.Name = "Bold"
        Me.Detete.Text = "X"
        Me.Detete.UseColumnTextForButtonValue = True
        Me.Detete.HeaderText = "Delete"
        Me.Detete.Name = "Detete"
        Me.val1.HeaderText = "Test Name"
        Me.val1.Name = "val1"
        Me.val2.HeaderText = "Specimen"
        Me.val2.Name = "val2"
        Me.val3.HeaderText = "Result"
        Me.val3.Name = "val3"
        Me.val4.HeaderText = "Unit"
        Me.val4.Name = "val4"
        Me.val5.HeaderText = "Ref. Range"
        Me.val5.Name = "val5"
        Me.min.HeaderText = "Min"
        Me.min.Name = "min"
        Me.max.HeaderText = "Max"
        Me.max.Name = "max"
        Me.testcode.HeaderText = "Testcode"
        Me.testcode.Name = "testcode"
        Me.method.HeaderText = "Method"
        Me.method.Name = "method"
        Me.Column1.HeaderText = "Short"
        Me.Column1.Name = "Column1"
        Me.Column2.HeaderText = "Suggestion"
        Me.Column2.Name = "Column2"
        Me.Column3.Visible = False
        Me.Column3.HeaderText = "Testcode"
        Me.Column3.Name = "Column3"
        Me.tedit.Text = "Edit"
        Me.tedit.UseColumnTextForButtonValue = True
        Me.tedit.Visible = False
        Me.tedit.HeaderText = "Edit"
        Me.tedit.Name = "tedit"
        Me.DataGridViewButtonColumn3.Text = "X"
        Me.DataGridViewButtonColumn3.UseColumnTextForButtonValue = True
        Me.DataGridViewButtonColumn3.Visible = False
        Me.DataGridViewButtonColumn3.HeaderText = "Delete"
        Me.DataGridViewButtonColumn3.Name = "DataGridViewButtonColumn3"
        Me.tid.HeaderText = "Id"
        Me.tid.Name = "tid"
        Me.tdate.HeaderText = "Date"
        Me.tdate.Name = "tdate"
        Me.tamount.HeaderText = "Amount"
        Me.tamount.Name = "tamount"
        Me.tmode.HeaderText = "Mode"
        Me.tmode.Name = "tmode"
        Me.tremark.HeaderText = "Remark"
        Me.tremark.Name = "tremark"
        Me.tuserid.HeaderText = "User"
        Me.tuserid.Name = "tuserid"
        Me.productid1.HeaderText = "Test Id"
        Me.productid1.Name = "productid1"
        Me.did1.Visible = False
        Me.did1.HeaderText = "did"
        Me.did1.Name = "did1"
        Me.productname1.HeaderText = "Test Name"
        Me.productname1.Name = "productname1"
        Me.description1.HeaderText = "Type"
        Me.description1.Name = "description1"
        Me.price1.HeaderText = "Price"
        Me.price1.Name = "price1"
        Me.reporting1.HeaderText = "Reporting"
        Me.reporting1.Name = "reporting1"
        Me.unit1.HeaderText = "Code"
        Me.unit1.Name = "unit1"
        '
        'frmSalesInvoiceEntry
        '
        Me.AutoScaleMode = AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New Size(1340, 860)
        Me.Controls.Add(Me.lstpatient)
        Me.Controls.Add(Me.lstdoctor)
        Me.Controls.Add(Me.lstagent)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.gbpricechange)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.gb3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.btnnew)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.dgv4)
        Me.Controls.Add(Me.txtclientid)
        Me.Controls.Add(Me.txtid)
        Me.Controls.Add(Me.txtdocid)
        Me.Controls.Add(Me.txtagid)
        Me.Controls.Add(Me.txtupid)
        Me.Controls.Add(Me.txtagedays)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.cmbgroup)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.KeyPreview = True
        Me.Name = "frmSalesInvoiceEntry"
        Me.Text = "Billing"
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.gbpricechange.ResumeLayout(False)
        Me.gbpricechange.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.gb3.ResumeLayout(False)
        Me.gb3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
