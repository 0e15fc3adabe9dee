''' <summary>REPORT PIUTANG: the unpaid invoices of each customer with their age in days.</summary>
Public Class FReportPiutang

    Private Sub FReportPiutang_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MFunctionControl.Global_GetCustomerType(cbcusttypea, "F")
        MFunctionControl.Global_CheckCustomerType(cbcusttypea)
    End Sub

    Private Sub BtnProsesA_Click(sender As Object, e As EventArgs) Handles BtnProsesA.Click
        Dim dt As New DataTable
        MConnJSON.JsonSpecialPrm("call report_piutang (@custtype, @keyword)", dt, "custtype", cbcusttypea.Text, "keyword", tbsearcha.Text)
        Dim repoC As New CRRepPiutang
        repoC.SetDataSource(dt)
        repoC.SetParameterValue("RepTitle", "Laporan Piutang")
        repoC.SetParameterValue("CustType", cbcusttypea.Text)
        repoC.SetParameterValue("Keyword", tbsearcha.Text)
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
        CRV1.ReportSource = repoC
    End Sub

    ''' <summary>The report shown is released with the form, its print job and temporary files too.</summary>
    Private Sub FReportPiutang_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
    End Sub
End Class
