''' <summary>
''' Shows a stock in/out report in a viewer on this form. Callers must call SetVarPopup and
''' InsertData before the form loads. On load, "STOCKIN" and "STOCKOUT" both build the same report
''' from the stored rows plus the global company name and address. Any other mode leaves the viewer
''' empty.
''' </summary>
Public Class FPopUpPrint

    Dim VarPopUpPrint As String
    Dim dtPrint As New DataTable
    Public Sub SetVarPopup(VarPopUp As String)
        VarPopUpPrint = VarPopUp
    End Sub
    Public Sub InsertData(Dtx As DataTable)
        ' The copy keeps rows and schema apart from the caller's table, so later edits by the
        ' caller don't change the report.
        dtPrint = Dtx.Copy

    End Sub

    Public Sub PrintStockINOut()

        Dim Report As New CRStockInOut

        Report.SetDataSource(dtPrint)
        Report.SetParameterValue("CompanyName", GlobalCompanyName)
        Report.SetParameterValue("CompanyAddress", GlobalCompanyAddress)

        CRV1.ReportSource = Report

    End Sub

    Private Sub FPopUpPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The two modes differ only in the rows passed in, not in report layout.
        If VarPopUpPrint = "STOCKOUT" Then
            PrintStockINOut()

        End If
        If VarPopUpPrint = "STOCKIN" Then
            PrintStockINOut()

        End If

    End Sub

    ''' <summary>The report shown is released with the form, its print job and temporary files too.</summary>
    Private Sub FPopUpPrint_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
    End Sub
End Class
