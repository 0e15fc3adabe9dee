'''<summary>
'''The report class.
'''</summary>
Public Class CRRepPiutang
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
