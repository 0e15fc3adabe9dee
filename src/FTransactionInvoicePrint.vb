''' <summary>
''' Shows an invoice in the CRV1 viewer: InsertData stores a copy of the rows, then the form's Load
''' runs Print, which picks the taxed or untaxed layout from the first row and fills in the company
''' parameters.
''' </summary>
Public Class FTransactionInvoicePrint
    Dim dtPrint As DataTable = New DataTable
    ''' <summary>
    ''' Must run before the form loads, because Load prints whatever table is held at that moment.
    ''' </summary>
    Public Sub InsertData(ByVal Dtx As DataTable)
        dtPrint = Dtx.Copy
    End Sub
    Public Sub Print()
        Dim tax As String = 12
        If dtPrint.Rows.Count > 0 Then
            ' "0%" becomes "0", and only an exact "0" selects the untaxed layout, so "0.00%" still
            ' prints with tax; an empty table keeps the 12 default and also prints taxed.
            tax = dtPrint.Rows(0)("taxinvoice").ToString.Replace("%", "")
        End If
        If tax = "0" Then
            Dim CR As New CRInvoiceNonTax
            CR.SetDataSource(dtPrint)
            CR.SetParameterValue("CompanyName", MVariable.GlobalCompanyName)
            CR.SetParameterValue("CompanyAddress", MVariable.GlobalCompanyAddress)
            CR.SetParameterValue("InvoiceFooter", MVariable.GlobalInvoiceFooter)
            CRV1.ReportSource = CR
        Else
            Dim CR As New CRInvoice
            CR.SetDataSource(dtPrint)
            CR.SetParameterValue("CompanyName", MVariable.GlobalCompanyName)
            CR.SetParameterValue("CompanyAddress", MVariable.GlobalCompanyAddress)
            CR.SetParameterValue("InvoiceFooter", MVariable.GlobalInvoiceFooter)
            CRV1.ReportSource = CR
        End If
        

    End Sub
    Private Sub FTransactionInvoicePrint_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call Print()
    End Sub
    ''' <summary>The report shown is released with the form, its print job and temporary files too.</summary>
    Private Sub FTransactionInvoicePrint_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If CRV1.ReportSource IsNot Nothing Then CRV1.ReportSource.Dispose()
    End Sub
End Class
