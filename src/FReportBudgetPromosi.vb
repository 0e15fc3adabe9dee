' Builds three promotion-budget Crystal reports (summary, detail and remaining balance) from one
' stored procedure, report_bp, whose first argument picks the report kind. Each button handler
' reads its own category combo, keyword box and, for summary and detail, a date range. It calls
' the procedure through MConnJSON.JsonSpecial to fill a DataTable, binds that table to a report
' with title parameters, and shows it in the one viewer CRV1 that all three share.
Imports CrystalDecisions.CrystalReports.Engine

Public Class FReportBudgetPromosi

    Private Sub FReportBudgetPromosi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the detail tab's start date is preset, to day 1 of the current month, so a
        ' mid-month run covers the month so far.
        DTP1B.Value = New Date(Now.Year, Now.Month, 1)
        Call MFunctionControl.Global_GetProdCategory(Me.cbprodcata, "F")
        Call MFunctionControl.Global_GetProdCategory(Me.cbprodcatb, "F")
        Call MFunctionControl.Global_GetProdCategory(Me.cbprodcatc, "F")
    End Sub

    Private Sub BtnProsesA_Click(sender As Object, e As EventArgs) Handles BtnProsesA.Click
        ' The 00:00:00 start and 23:59:59 end make the range include both selected days in full,
        ' whatever time of day the pickers hold.
        Dim date_from As String = Format(DTP1A.Value, "yyyy-MM-dd 00:00:00")
        Dim date_to As String = Format(DTP2A.Value, "yyyy-MM-dd 23:59:59")
        Dim titleDate As String = Format(DTP1A.Value, "dd / MM / yyyy") + "  -  " + Format(DTP2A.Value, "dd / MM / yyyy")
        Dim Kategori As String = cbprodcata.Text
        Dim Keyword As String = tbsearcha.Text

        Dim DS As New DataTable
        ' The category and keyword pass through SqlText before being placed inside single quotes
        ' in the call text, while the dates come from fixed formats.
        Dim Query As String = "call report_bp ('SUMMARY','" + SqlText(Kategori) + "','" + SqlText(Keyword) + "','" + date_from + "','" + date_to + "')"
        Call MConnJSON.JsonSpecial(Query, DS)

        Dim CR As New CRRepBPSummary
        CR.SetDataSource(DS)
        CR.SetParameterValue("RepTitle", "Laporan Budget Promosi")
        CR.SetParameterValue("Kategori", Kategori)
        CR.SetParameterValue("Keyword", Keyword)
        CR.SetParameterValue("periode", titleDate)
        ' The report already in the viewer is disposed before the new one replaces it, so repeated
        ' runs do not keep earlier report documents open.
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
        CRV1.ReportSource = CR

    End Sub

    Private Sub BtnProsesB_Click(sender As Object, e As EventArgs) Handles BtnProsesB.Click
        Dim date_from As String = Format(DTP1B.Value, "yyyy-MM-dd 00:00:00")
        Dim date_to As String = Format(DTP2B.Value, "yyyy-MM-dd 23:59:59")
        Dim titleDate As String = Format(DTP1B.Value, "dd / MM / yyyy") + "  -  " + Format(DTP2B.Value, "dd / MM / yyyy")
        Dim Kategori As String = cbprodcatb.Text
        Dim Keyword As String = tbsearchb.Text

        Dim DS As New DataTable
        Dim Query As String = "call report_bp ('DETAIL','" + SqlText(Kategori) + "','" + SqlText(Keyword) + "','" + date_from + "','" + date_to + "')"
        Call MConnJSON.JsonSpecial(Query, DS)

        Dim CR As New CRRepBPDetail
        CR.SetDataSource(DS)
        CR.SetParameterValue("RepTitle", "Laporan Budget Promosi Detail")
        CR.SetParameterValue("Kategori", Kategori)
        CR.SetParameterValue("Keyword", Keyword)
        ' Each parameter name must match the one defined in its report class, so this report takes
        ' "Periode" where the summary report takes "periode".
        CR.SetParameterValue("Periode", titleDate)
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
        CRV1.ReportSource = CR
    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub cbprodcatc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbprodcatc.KeyPress
        ' Marking every key press as handled blocks typing in the combo, so a category can only be
        ' picked from the list.
        e.Handled = True
    End Sub

    Private Sub cbprodcatc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbprodcatc.SelectedIndexChanged

    End Sub

    Private Sub BtnProsesC_Click(sender As Object, e As EventArgs) Handles BtnProsesC.Click
        Dim Kategori As String = cbprodcatc.Text
        Dim Keyword As String = tbsearchc.Text

        Dim DS As New DataTable
        ' The remaining-balance report takes no period, and the fixed 1900-01-01 values only fill
        ' the procedure's two date positions.
        Dim Query As String = "call report_bp ('SISASALDO','" + SqlText(Kategori) + "','" + SqlText(Keyword) + "','1900-01-01','1900-01-01')"
        Call MConnJSON.JsonSpecial(Query, DS)

        Dim CR As New CRRepBPSisaSaldo
        CR.SetDataSource(DS)
        CR.SetParameterValue("RepTitle", "Laporan Sisa Saldo Budget Promosi")
        CR.SetParameterValue("Kategori", Kategori)
        CR.SetParameterValue("Keyword", Keyword)
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
        CRV1.ReportSource = CR
    End Sub

    ''' <summary>The report shown is released with the form, its print job and temporary files too.</summary>
    Private Sub FReportBudgetPromosi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
    End Sub
End Class
