Imports System.Data.SQLite
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Shows one report in crv: the saved test reports of the invoice lines in txtbillingid, an invoice
''' (PP_filldetails_Invoice), or the invoice list that frmSalesInvoiceMaster hands to crv itself.
''' </summary>
Public Class Print

    Private Sub Print_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Callers set txtbillingid before Show; the invoice and the list fill crv themselves.
        If txtbillingid.Text <> "" Then
            rpttest(txtbillingid.Text)
        End If
    End Sub

    ''' <summary>
    ''' billingid is one invoice line id or a comma list of them ending in 0, such as "15,12,0". One
    ''' row per result line of each saved report, with its header, patient, doctor and the firm.
    ''' </summary>
    Public Sub rpttest(ByVal billingid As String)
        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter
        Dim ids As String() = billingid.Split(","c)
        Dim params(ids.Length - 1) As String
        For i As Integer = 0 To ids.Length - 1
            params(i) = "@id" & i.ToString()
        Next
        Dim sql As String = "select a.invno,a.edate,c.upid,c.clientname,c.age,c.dmy,c.sex,c.mobile,c.adress,e.docname,b.productname,d.repno,d.repdate,d.heading,d.method,d.comment,d.newpage,f.val1,f.val2,f.val3,f.val4,f.val5,f.min,f.max,f.bold,f.testcode,f.indv_method," & FirmColumns &
            " from tblSalesInvoiceHeader a, tblSalesInvoiceDetails b, tblclient c, tblreportheader d, tblreportdetails f, tbldoctor e where a.id=b.headerid and a.clientid=c.clientid and d.billingid=b.id and d.reid=f.reid and e.docid=a.refby and b.id in (" & String.Join(",", params) & ") order by b.id asc, f.redid asc"
        da.SelectCommand = New SQLiteCommand(sql, con)
        For i As Integer = 0 To ids.Length - 1
            da.SelectCommand.Parameters.AddWithValue(params(i), ids(i).Trim())
        Next
        PP_AddFirm(da.SelectCommand)
        da.Fill(dt)

        Dim report As New ReportDocument
        report.ResourceName = txtactivereport.Text
        report.SetDataSource(dt)
        crv.ReportSource = report
    End Sub

    ''' <summary>
    ''' One row per invoice line, with the invoice's patient, doctor, amounts and the firm.
    ''' </summary>
    Public Sub PP_filldetails_Invoice(ByVal invoiceid As String)
        Dim dt As New DataTable
        Dim da As New SQLiteDataAdapter
        Dim sql As String = "select a.invno,a.edate,c.upid,c.clientname,c.age,c.dmy,c.sex,c.mobile,c.adress,e.docname,b.productname,b.price,b.amount,a.subtotal,a.othercharges,a.disper,a.discount,a.total,a.paidamount,a.due,a.paymenttype,a.remarks," & FirmColumns &
            " from tblSalesInvoiceHeader a, tblSalesInvoiceDetails b, tblclient c, tbldoctor e where a.id=b.headerid and a.clientid=c.clientid and e.docid=a.refby and a.id=@id order by b.id asc"
        da.SelectCommand = New SQLiteCommand(sql, con)
        da.SelectCommand.Parameters.AddWithValue("@id", invoiceid)
        PP_AddFirm(da.SelectCommand)
        da.Fill(dt)

        Dim report As New ReportDocument
        report.ResourceName = "invoice"
        report.SetDataSource(dt)
        crv.ReportSource = report
    End Sub

    ' The firm as Login's get_firm left it on frmBG's labels.
    Private Const FirmColumns As String = "@labname AS labname,@labaddress AS labaddress,@labregno AS labregno,@labmobile AS labmobile,@labemail AS labemail,@leftsign AS leftsign,@rightsign AS rightsign,@footer AS footer"

    Private Sub PP_AddFirm(ByVal cmd As SQLiteCommand)
        With cmd.Parameters
            .AddWithValue("@labname", frmBG.lbllabname.Text)
            .AddWithValue("@labaddress", frmBG.lbladdress.Text)
            .AddWithValue("@labregno", frmBG.lblregno.Text)
            .AddWithValue("@labmobile", frmBG.lblwamobileno.Text)
            .AddWithValue("@labemail", frmBG.lblemail.Text)
            .AddWithValue("@leftsign", frmBG.lblleft.Text)
            .AddWithValue("@rightsign", frmBG.lblright.Text)
            .AddWithValue("@footer", frmBG.lblfooter.Text)
        End With
    End Sub

    Private Sub btnprint_Click(sender As Object, e As EventArgs) Handles btnprint.Click
        crv.PrintReport()
    End Sub
End Class
