'''<summary>
'''The report class.
'''</summary>
Public Class CRInvoice
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
