'''<summary>
'''The report class.
'''</summary>
Public Class CRRepTransSummary
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
