''' <summary>Declared for the order screen; the search itself comes with the order-entry issue.</summary>
Public Class FSearchProductPriceList
    Inherits System.Windows.Forms.Form

    Public ShowStock As String

    Public Sub SetPLData(ByVal VPLID As String, ByVal VPLName As String)
    End Sub
End Class
