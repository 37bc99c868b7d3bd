Option Compare Text

Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSalesInvoiceEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs InitializeComponent first so that every control field below exists before the form is
    ''' attached to MDIParent1.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Given before its window is made: under Mono a window moved under the MDI client afterwards
        ' still gets messages once it is closed.
        Me.MdiParent = MDIParent1
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even when disposing the component container throws.
        Try
            ' disposing is False when the call comes from the finalizer, so the designer
            ' components are released only on an explicit Dispose or Close.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any handler with a matching Handles clause bind to these controls, and
    ''' assigning a new control to a field moves the handlers to the new control.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents txtinvno As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtmobile As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox returns its current choice as Text or SelectedItem, and SelectedIndex is -1 when
    ''' nothing is chosen.
    ''' </summary>
    Friend WithEvents cmbmode As System.Windows.Forms.ComboBox
    Friend WithEvents chktotaldiscount As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtdiscountper As System.Windows.Forms.TextBox
    Friend WithEvents txtpaidamount_main As System.Windows.Forms.TextBox
    Friend WithEvents lblpaymenttype As System.Windows.Forms.Label
    ''' <summary>
    ''' These totals are plain TextBox fields, so their Text is a string and must be parsed before
    ''' any arithmetic.
    ''' </summary>
    Friend WithEvents txtsubtotal As System.Windows.Forms.TextBox
    Friend WithEvents txtdiscountamount As System.Windows.Forms.TextBox
    Friend WithEvents txtothercharges As System.Windows.Forms.TextBox
    Friend WithEvents txtgtotal As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtproductid As System.Windows.Forms.TextBox
    Friend WithEvents txtproduct As System.Windows.Forms.TextBox
    Friend WithEvents txtdesc As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The grid's columns are the DataGridViewColumn fields declared from unit1 onward; their
    ''' display order is set when the grid is built, not by the order of these declarations.
    ''' </summary>
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' DateTimePicker.Value is always a DateTime, so these dates need no parsing, even though their
    ''' names start like the text boxes.
    ''' </summary>
    Friend WithEvents txtdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtddate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtclientid As System.Windows.Forms.TextBox
    Friend WithEvents txtid As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Both list views show rows built from ColumnHeader fields, and each item's SubItems follow
    ''' the order of those columns.
    ''' </summary>
    Friend WithEvents lsttest As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtdue As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtupdatedon As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnnew As System.Windows.Forms.Button
    Friend WithEvents lstpatient As System.Windows.Forms.ListView
    Friend WithEvents id As System.Windows.Forms.ColumnHeader
    Friend WithEvents Name1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Mobile As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents unit1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnreprint As System.Windows.Forms.Button
    Friend WithEvents LinkLabel13 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtcomment As System.Windows.Forms.RichTextBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A checkbox cell's new value is committed only when the cell leaves edit mode, unless
    ''' CommitEdit is called first.
    ''' </summary>
    Friend WithEvents Bold As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' Clicks on this button column do not raise a Button Click event; they arrive through the
    ''' grid's cell click events with the row and column indexes.
    ''' </summary>
    Friend WithEvents Detete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents val1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents val2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents val3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents val4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents val5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents min As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents max As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents testcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents method As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Each form instance gets its own pair of adapters, created without commands, so a
    ''' SelectCommand must be set on each one before Fill can load data.
    ''' </summary>
    Dim daH As New SQLiteDataAdapter
    Dim da As New SQLiteDataAdapter

End Class
