'''<summary>
'''The report class.
'''</summary>
Public Class CRRepPerformance
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
