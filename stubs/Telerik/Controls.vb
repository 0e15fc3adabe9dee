' Stand-in for the Telerik WinForms controls (not the real library): RadForm, RadButton,
' RadTitleBar and RadWaitingBar as plain WinForms controls with the members src/ sets.
Imports System.ComponentModel
Imports Telerik.WinControls

Namespace Telerik.WinControls.UI
    Public Class RadForm
        Inherits Form
        Implements ISupportInitialize

        Public ReadOnly Property RootElement As New RadElement()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RadButton
        Inherits Button
        Implements ISupportInitialize

        Public Property ImageAlignment As ContentAlignment
            Get
                Return ImageAlign
            End Get
            Set(value As ContentAlignment)
                ImageAlign = value
            End Set
        End Property

        Public Property AllowShowFocusCues As Boolean = True

        Protected Overrides ReadOnly Property ShowFocusCues As Boolean
            Get
                Return AllowShowFocusCues AndAlso MyBase.ShowFocusCues
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The caption strip at the top of a window: shows Text on its BackColor.</summary>
    Public Class RadTitleBar
        Inherits Label

        Public Sub New()
            TextAlign = ContentAlignment.MiddleLeft
            Font = New Font("Segoe UI", 10, FontStyle.Bold)
        End Sub
    End Class

    Public Class WaitingBarIndicatorElement
        Inherits RadElement
    End Class

    ''' <summary>A marquee bar that keeps moving.</summary>
    Public Class RadWaitingBar
        Inherits ProgressBar

        Public ReadOnly Property WaitingIndicators As New List(Of WaitingBarIndicatorElement)

        Public Sub New()
            Style = ProgressBarStyle.Marquee
        End Sub
    End Class
End Namespace
