''' <summary>Declared for the menu; the screen itself comes with its own issue.</summary>
Public Class FPromotionalBudget
    Inherits System.Windows.Forms.Form

    Public Sub SetCustomerData(ByVal VCustID As String, ByVal VCustName As String, ByVal VCustType As String)
    End Sub
End Class
