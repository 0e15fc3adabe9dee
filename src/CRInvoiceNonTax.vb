'''<summary>
'''The report class.
'''</summary>
Public Class CRInvoiceNonTax
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
