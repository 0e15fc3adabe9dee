''' <summary>Rep. PERFORMANCE: the period's invoiced quantity and value per customer.</summary>
Public Class FReportPerformance

    ''' <summary>
    ''' The start picker is moved to the first day of the current month, so the default period runs
    ''' from day 1 of this month to whatever DTP2A holds.
    ''' </summary>
    Private Sub FReportPerformance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTP1A.Value = New Date(Now.Year, Now.Month, 1)
        MFunctionControl.Global_GetCustomerType(cbcusttypea, "F")
        MFunctionControl.Global_CheckCustomerType(cbcusttypea)
    End Sub

    Private Sub BtnProsesA_Click(sender As Object, e As EventArgs) Handles BtnProsesA.Click
        Dim dt As New DataTable
        ' The times are added so that both ends cover whole days: from 00:00:00 on the first day
        ' to 23:59:59 on the last, which keeps invoices from late on the last day in the result.
        MConnJSON.JsonSpecialPrm("call report_performance (@custtype, @datefrom, @dateto)", dt, "custtype", cbcusttypea.Text,
            "datefrom", Format(DTP1A.Value, "yyyy-MM-dd 00:00:00"), "dateto", Format(DTP2A.Value, "yyyy-MM-dd 23:59:59"))
        Dim repoC As New CRRepPerformance
        repoC.SetDataSource(dt)
        repoC.SetParameterValue("RepTitle", "Laporan Performance")
        repoC.SetParameterValue("Periode", Format(DTP1A.Value, "dd / MM / yyyy") + "  -  " + Format(DTP2A.Value, "dd / MM / yyyy"))
        repoC.SetParameterValue("CustType", cbcusttypea.Text)
        ' Disposing the report that was shown before replacing it releases the earlier print job
        ' each time the button is pressed. FormClosed releases the last one.
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
        CRV1.ReportSource = repoC
    End Sub

    ''' <summary>The report shown is released with the form, its print job and temporary files too.</summary>
    Private Sub FReportPerformance_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
    End Sub
End Class
