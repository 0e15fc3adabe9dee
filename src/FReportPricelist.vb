''' <summary>REPORT. PRICELIST: the items of a price list (blank: all) with their prices.</summary>
Public Class FReportPricelist

    Private Sub FReportPricelist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MFunctionControl.Global_GetPriceList(cbpricelista, "F")
    End Sub

    Private Sub BtnProsesA_Click(sender As Object, e As EventArgs) Handles BtnProsesA.Click
        Dim dt As New DataTable
        MConnJSON.JsonSpecialPrm("call report_pricelist (@plname, @keyword)", dt, "plname", cbpricelista.Text, "keyword", tbsearcha.Text)
        Dim repoC As New CRRepPricelist
        repoC.SetDataSource(dt)
        repoC.SetParameterValue("RepTitle", "Laporan Price List")
        repoC.SetParameterValue("PriceList", cbpricelista.Text)
        repoC.SetParameterValue("Keyword", tbsearcha.Text)
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
        CRV1.ReportSource = repoC
    End Sub

    ''' <summary>The report shown is released with the form, its print job and temporary files too.</summary>
    Private Sub FReportPricelist_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
    End Sub
End Class
