Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine

Public Class FReportCustomer

    ''' <summary>
    ''' Fills the customer-type combo when the form opens, before the user can pick a filter.
    ''' </summary>
    Private Sub FReportCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MFunctionControl.Global_GetCustomerType(cbsearchcusttypea, "F")
    End Sub

    Private Sub BtnProsesA_Click(sender As Object, e As EventArgs) Handles BtnProsesA.Click
        Dim type As String = cbsearchcusttypea.Text
        Dim keyword As String = tbsearcha.Text
        '====================================
        '--- Data Query
        Dim query As String
        Dim dt As New DataTable
        ' The type and keyword both pass through SqlText and are quoted, in the order the
        ' procedure call lists them.
        query = "call report_customer ('" & SqlText(type) & "','" & SqlText(keyword) & "')"
        ' dt goes to JsonSpecial here and is then bound to the report unchanged.
        MConnJSON.JsonSpecial(query, dt)
        '--- Report Crystal
        Dim repoC As New CRRepCustomer
        repoC.SetDataSource(dt)
        repoC.SetParameterValue("RepTitle", "Laporan Customer")
        repoC.SetParameterValue("Kategori", type)
        repoC.SetParameterValue("Keyword", keyword)
        ' The earlier report is disposed before the new one replaces it, so repeated clicks don't
        ' leave old documents open.
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
        CRV1.ReportSource = repoC
    End Sub

    ''' <summary>The report shown is released with the form, its print job and temporary files too.</summary>
    Private Sub FReportCustomer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Null when the process button was never clicked.
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
    End Sub
End Class
