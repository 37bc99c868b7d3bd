<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBG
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbllabname = New System.Windows.Forms.Label()
        Me.lbladdress = New System.Windows.Forms.Label()
        Me.lblregno = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.F1 = New System.Windows.Forms.Button()
        Me.F2 = New System.Windows.Forms.Button()
        Me.F3 = New System.Windows.Forms.Button()
        Me.F4 = New System.Windows.Forms.Button()
        Me.f5 = New System.Windows.Forms.Button()
        Me.f6 = New System.Windows.Forms.Button()
        Me.f7 = New System.Windows.Forms.Button()
        Me.f8 = New System.Windows.Forms.Button()
        Me.f9 = New System.Windows.Forms.Button()
        Me.f10 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblvalidity = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblmacid = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.txtlastverify = New System.Windows.Forms.TextBox()
        Me.lblnextvmacid = New System.Windows.Forms.Label()
        Me.lblwalimit = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblwamobileno = New System.Windows.Forms.Label()
        Me.lblemail = New System.Windows.Forms.Label()
        Me.lblemailpswd = New System.Windows.Forms.Label()
        Me.lblleft = New System.Windows.Forms.Label()
        Me.lblright = New System.Windows.Forms.Label()
        Me.lblfooter = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.lblwalimit)
        Me.Panel1.Controls.Add(Me.lblnextvmacid)
        Me.Panel1.Controls.Add(Me.txtlastverify)
        Me.Panel1.Controls.Add(Me.lblstatus)
        Me.Panel1.Controls.Add(Me.lblmacid)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblvalidity)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 646)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1024, 34)
        Me.Panel1.TabIndex = 0
        '
        'lbllabname
        '
        Me.lbllabname.Font = New System.Drawing.Font("Calibri", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllabname.ForeColor = System.Drawing.Color.Maroon
        Me.lbllabname.Location = New System.Drawing.Point(20, 15)
        Me.lbllabname.Name = "lbllabname"
        Me.lbllabname.Size = New System.Drawing.Size(900, 37)
        Me.lbllabname.TabIndex = 1
        '
        'lbladdress
        '
        Me.lbladdress.Location = New System.Drawing.Point(22, 55)
        Me.lbladdress.Name = "lbladdress"
        Me.lbladdress.Size = New System.Drawing.Size(900, 18)
        Me.lbladdress.TabIndex = 2
        '
        'lblregno
        '
        Me.lblregno.Location = New System.Drawing.Point(22, 75)
        Me.lblregno.Name = "lblregno"
        Me.lblregno.Size = New System.Drawing.Size(900, 18)
        Me.lblregno.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(22, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(400, 18)
        Me.Label3.TabIndex = 4
        '
        'F1
        '
        Me.F1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.F1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.F1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.F1.Location = New System.Drawing.Point(22, 140)
        Me.F1.Name = "F1"
        Me.F1.Size = New System.Drawing.Size(160, 70)
        Me.F1.TabIndex = 5
        Me.F1.Text = "Billing"
        Me.F1.UseVisualStyleBackColor = False
        '
        'F2
        '
        Me.F2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.F2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.F2.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.F2.Location = New System.Drawing.Point(192, 140)
        Me.F2.Name = "F2"
        Me.F2.Size = New System.Drawing.Size(160, 70)
        Me.F2.TabIndex = 6
        Me.F2.Text = "Report Entry"
        Me.F2.UseVisualStyleBackColor = False
        '
        'F3
        '
        Me.F3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.F3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.F3.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.F3.Location = New System.Drawing.Point(362, 140)
        Me.F3.Name = "F3"
        Me.F3.Size = New System.Drawing.Size(160, 70)
        Me.F3.TabIndex = 7
        Me.F3.Text = "Bill List"
        Me.F3.UseVisualStyleBackColor = False
        '
        'F4
        '
        Me.F4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.F4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.F4.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.F4.Location = New System.Drawing.Point(532, 140)
        Me.F4.Name = "F4"
        Me.F4.Size = New System.Drawing.Size(160, 70)
        Me.F4.TabIndex = 8
        Me.F4.Text = "Doctor Ref."
        Me.F4.UseVisualStyleBackColor = False
        '
        'f5
        '
        Me.f5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.f5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.f5.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.f5.Location = New System.Drawing.Point(702, 140)
        Me.f5.Name = "f5"
        Me.f5.Size = New System.Drawing.Size(160, 70)
        Me.f5.TabIndex = 9
        Me.f5.Text = "DB Settings"
        Me.f5.UseVisualStyleBackColor = False
        '
        'f6
        '
        Me.f6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.f6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.f6.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.f6.Location = New System.Drawing.Point(22, 220)
        Me.f6.Name = "f6"
        Me.f6.Size = New System.Drawing.Size(160, 70)
        Me.f6.TabIndex = 10
        Me.f6.Text = "Backup"
        Me.f6.UseVisualStyleBackColor = False
        '
        'f7
        '
        Me.f7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.f7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.f7.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.f7.Location = New System.Drawing.Point(192, 220)
        Me.f7.Name = "f7"
        Me.f7.Size = New System.Drawing.Size(160, 70)
        Me.f7.TabIndex = 11
        Me.f7.Text = "Test Master"
        Me.f7.UseVisualStyleBackColor = False
        '
        'f8
        '
        Me.f8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.f8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.f8.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.f8.Location = New System.Drawing.Point(362, 220)
        Me.f8.Name = "f8"
        Me.f8.Size = New System.Drawing.Size(160, 70)
        Me.f8.TabIndex = 12
        Me.f8.Text = "New Test"
        Me.f8.UseVisualStyleBackColor = False
        '
        'f9
        '
        Me.f9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.f9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.f9.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.f9.Location = New System.Drawing.Point(532, 220)
        Me.f9.Name = "f9"
        Me.f9.Size = New System.Drawing.Size(160, 70)
        Me.f9.TabIndex = 13
        Me.f9.Text = "Doctor"
        Me.f9.UseVisualStyleBackColor = False
        '
        'f10
        '
        Me.f10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.f10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.f10.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.f10.Location = New System.Drawing.Point(702, 220)
        Me.f10.Name = "f10"
        Me.f10.Size = New System.Drawing.Size(160, 70)
        Me.f10.TabIndex = 14
        Me.f10.Text = "Patient"
        Me.f10.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 18)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Valid Till :"
        '
        'lblvalidity
        '
        Me.lblvalidity.Location = New System.Drawing.Point(80, 5)
        Me.lblvalidity.Name = "lblvalidity"
        Me.lblvalidity.Size = New System.Drawing.Size(100, 18)
        Me.lblvalidity.TabIndex = 16
        Me.lblvalidity.Text = "1900-01-01"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(200, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 18)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "System ID :"
        '
        'lblmacid
        '
        Me.lblmacid.Location = New System.Drawing.Point(285, 5)
        Me.lblmacid.Name = "lblmacid"
        Me.lblmacid.Size = New System.Drawing.Size(100, 18)
        Me.lblmacid.TabIndex = 18
        '
        'lblstatus
        '
        Me.lblstatus.Location = New System.Drawing.Point(400, 5)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(20, 18)
        Me.lblstatus.TabIndex = 19
        Me.lblstatus.Text = "0"
        Me.lblstatus.Visible = False
        '
        'txtlastverify
        '
        Me.txtlastverify.Location = New System.Drawing.Point(430, 3)
        Me.txtlastverify.Name = "txtlastverify"
        Me.txtlastverify.Size = New System.Drawing.Size(100, 26)
        Me.txtlastverify.TabIndex = 20
        Me.txtlastverify.Text = "1900-01-01"
        Me.txtlastverify.Visible = False
        '
        'lblnextvmacid
        '
        Me.lblnextvmacid.Location = New System.Drawing.Point(540, 5)
        Me.lblnextvmacid.Name = "lblnextvmacid"
        Me.lblnextvmacid.Size = New System.Drawing.Size(100, 18)
        Me.lblnextvmacid.TabIndex = 21
        Me.lblnextvmacid.Visible = False
        '
        'lblwalimit
        '
        Me.lblwalimit.Location = New System.Drawing.Point(650, 5)
        Me.lblwalimit.Name = "lblwalimit"
        Me.lblwalimit.Size = New System.Drawing.Size(40, 18)
        Me.lblwalimit.TabIndex = 22
        Me.lblwalimit.Text = "0"
        Me.lblwalimit.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(700, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 18)
        Me.Label6.TabIndex = 23
        Me.Label6.Visible = False
        '
        'lblwamobileno
        '
        Me.lblwamobileno.Location = New System.Drawing.Point(22, 320)
        Me.lblwamobileno.Name = "lblwamobileno"
        Me.lblwamobileno.Size = New System.Drawing.Size(100, 18)
        Me.lblwamobileno.TabIndex = 24
        Me.lblwamobileno.Visible = False
        '
        'lblemail
        '
        Me.lblemail.Location = New System.Drawing.Point(22, 320)
        Me.lblemail.Name = "lblemail"
        Me.lblemail.Size = New System.Drawing.Size(100, 18)
        Me.lblemail.TabIndex = 25
        Me.lblemail.Visible = False
        '
        'lblemailpswd
        '
        Me.lblemailpswd.Location = New System.Drawing.Point(22, 320)
        Me.lblemailpswd.Name = "lblemailpswd"
        Me.lblemailpswd.Size = New System.Drawing.Size(100, 18)
        Me.lblemailpswd.TabIndex = 26
        Me.lblemailpswd.Visible = False
        '
        'lblleft
        '
        Me.lblleft.Location = New System.Drawing.Point(22, 320)
        Me.lblleft.Name = "lblleft"
        Me.lblleft.Size = New System.Drawing.Size(100, 18)
        Me.lblleft.TabIndex = 27
        Me.lblleft.Visible = False
        '
        'lblright
        '
        Me.lblright.Location = New System.Drawing.Point(22, 320)
        Me.lblright.Name = "lblright"
        Me.lblright.Size = New System.Drawing.Size(100, 18)
        Me.lblright.TabIndex = 28
        Me.lblright.Visible = False
        '
        'lblfooter
        '
        Me.lblfooter.Location = New System.Drawing.Point(22, 320)
        Me.lblfooter.Name = "lblfooter"
        Me.lblfooter.Size = New System.Drawing.Size(100, 18)
        Me.lblfooter.TabIndex = 29
        Me.lblfooter.Visible = False
        '
        'frmBG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 680)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblfooter)
        Me.Controls.Add(Me.lblright)
        Me.Controls.Add(Me.lblleft)
        Me.Controls.Add(Me.lblemailpswd)
        Me.Controls.Add(Me.lblemail)
        Me.Controls.Add(Me.lblwamobileno)
        Me.Controls.Add(Me.f10)
        Me.Controls.Add(Me.f9)
        Me.Controls.Add(Me.f8)
        Me.Controls.Add(Me.f7)
        Me.Controls.Add(Me.f6)
        Me.Controls.Add(Me.f5)
        Me.Controls.Add(Me.F4)
        Me.Controls.Add(Me.F3)
        Me.Controls.Add(Me.F2)
        Me.Controls.Add(Me.F1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblregno)
        Me.Controls.Add(Me.lbladdress)
        Me.Controls.Add(Me.lbllabname)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmBG"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbllabname As System.Windows.Forms.Label
    Friend WithEvents lbladdress As System.Windows.Forms.Label
    Friend WithEvents lblregno As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents F1 As System.Windows.Forms.Button
    Friend WithEvents F2 As System.Windows.Forms.Button
    Friend WithEvents F3 As System.Windows.Forms.Button
    Friend WithEvents F4 As System.Windows.Forms.Button
    Friend WithEvents f5 As System.Windows.Forms.Button
    Friend WithEvents f6 As System.Windows.Forms.Button
    Friend WithEvents f7 As System.Windows.Forms.Button
    Friend WithEvents f8 As System.Windows.Forms.Button
    Friend WithEvents f9 As System.Windows.Forms.Button
    Friend WithEvents f10 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblvalidity As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblmacid As System.Windows.Forms.Label
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents txtlastverify As System.Windows.Forms.TextBox
    Friend WithEvents lblnextvmacid As System.Windows.Forms.Label
    Friend WithEvents lblwalimit As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblwamobileno As System.Windows.Forms.Label
    Friend WithEvents lblemail As System.Windows.Forms.Label
    Friend WithEvents lblemailpswd As System.Windows.Forms.Label
    Friend WithEvents lblleft As System.Windows.Forms.Label
    Friend WithEvents lblright As System.Windows.Forms.Label
    Friend WithEvents lblfooter As System.Windows.Forms.Label
End Class
