'''<summary>
'''The report class.
'''</summary>
Public Class CRStockInOut
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
