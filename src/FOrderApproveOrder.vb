''' <summary>Declared for the menu; the screen itself comes with its own issue.</summary>
Public Class FOrderApproveOrder
    Inherits System.Windows.Forms.Form
End Class
