'''<summary>
'''The report class.
'''</summary>
Public Class CRRepTransDetail
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
