''' <summary>Rep. STOCK: each product's stock in and out in the period and its stock on hand.</summary>
Public Class FReportStock

    Private Sub FReportStock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTP1A.Value = New Date(Now.Year, Now.Month, 1)
        MFunctionControl.Global_GetProdCategory(cbcategorya, "F")
    End Sub

    Private Sub BtnProsesA_Click(sender As Object, e As EventArgs) Handles BtnProsesA.Click
        Dim dt As New DataTable
        MConnJSON.JsonSpecialPrm("call report_stock (@category, @keyword, @datefrom, @dateto)", dt, "category", cbcategorya.Text, "keyword", tbsearcha.Text,
            "datefrom", Format(DTP1A.Value, "yyyy-MM-dd 00:00:00"), "dateto", Format(DTP2A.Value, "yyyy-MM-dd 23:59:59"))
        Dim repoC As New CRRepStock
        repoC.SetDataSource(dt)
        repoC.SetParameterValue("RepTitle", "Laporan Stock")
        repoC.SetParameterValue("Periode", Format(DTP1A.Value, "dd / MM / yyyy") + "  -  " + Format(DTP2A.Value, "dd / MM / yyyy"))
        repoC.SetParameterValue("Kategori", cbcategorya.Text)
        repoC.SetParameterValue("Keyword", tbsearcha.Text)
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
        CRV1.ReportSource = repoC
    End Sub

    ''' <summary>The report shown is released with the form, its print job and temporary files too.</summary>
    Private Sub FReportStock_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
    End Sub
End Class
