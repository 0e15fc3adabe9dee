'''<summary>
'''The report class.
'''</summary>
Public Class CRRepStock
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
