''' <summary>
''' STOCK - OUT: the stock-in screen writing OUT documents; sx_addstock refuses a document that
''' takes more than is on hand.
''' </summary>
Public Class FStockOUT

    Protected Overrides ReadOnly Property StockType As String
        Get
            Return "OUT"
        End Get
    End Property

End Class
