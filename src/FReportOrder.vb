''' <summary>
''' REPORT ORDER: the lines of the period's orders (not cancelled), filtered as FReportTrans's
''' detail: customer type, category and name, at most 31 days, a reversed range taken as its start day.
''' </summary>
Public Class FReportOrder

    Private Sub FReportOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTP1A.Value = New Date(Now.Year, Now.Month, 1)
        Call Global_GetCustomerType(cbcusttypea, "F")
        Call Global_CheckCustomerType(cbcusttypea)
        Call Global_GetCustomerCategory(cbcustcata, "F")
    End Sub

    Private Sub BtnProsesA_Click(sender As Object, e As EventArgs) Handles BtnProsesA.Click
        Dim dd As Integer = (DTP2A.Value - DTP1A.Value).Days
        If dd > 31 Then
            SMessage("Maksimal Rentang Tanggal 31 Hari")
            Exit Sub
        End If
        If dd < 0 Then
            DTP2A.Value = DTP1A.Value
        End If

        Dim ds As New DataTable
        MConnJSON.JsonSpecialPrm("call report_order (@custtype, @custcategory, @keyword, @datefrom, @dateto)", ds,
            "custtype", cbcusttypea.Text, "custcategory", cbcustcata.Text, "keyword", tbsearcha.Text,
            "datefrom", Format(DTP1A.Value, "yyyy-MM-dd 00:00:00"), "dateto", Format(DTP2A.Value, "yyyy-MM-dd 23:59:59"))
        If ds.Rows.Count = 0 Then
            SMessage("Tidak ada Data")
            Exit Sub
        End If

        Dim rpt As New CRRepOrderDetail
        rpt.SetDataSource(ds)
        rpt.SetParameterValue("RepTitle", "Laporan Order Detail")
        rpt.SetParameterValue("Periode", Format(DTP1A.Value, "dd / MM / yyyy") + "  -  " + Format(DTP2A.Value, "dd / MM / yyyy"))
        rpt.SetParameterValue("CustType", cbcusttypea.Text)
        rpt.SetParameterValue("CustCategory", cbcustcata.Text)
        rpt.SetParameterValue("VKeyword", tbsearcha.Text)
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
        CRV1.ReportSource = rpt
    End Sub

    ''' <summary>The report shown is released with the form, its print job and temporary files too.</summary>
    Private Sub FReportOrder_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
    End Sub
End Class
