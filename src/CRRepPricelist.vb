'''<summary>
'''The report class.
'''</summary>
Public Class CRRepPricelist
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
