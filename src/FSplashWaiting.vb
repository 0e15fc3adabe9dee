''' <summary>
''' Declares a class whose body adds no fields, methods or event handlers of its own.
''' </summary>
Public Class FSplashWaiting

End Class
