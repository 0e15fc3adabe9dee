'''<summary>
'''The report class.
'''</summary>
Public Class CRRepTransRekap
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass
End Class
