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

        ''' <summary>
        ''' Flat face in BackColor, image at ImageAlignment, text on one line in the middle: Mono's own
        ''' button drawing leaves the caption out on these low buttons with their large bold fonts.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim face As Color = If(BackColor.IsEmpty, SystemColors.Control, BackColor)
            Using b As New SolidBrush(face)
                e.Graphics.FillRectangle(b, ClientRectangle)
            End Using
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, ControlPaint.Dark(face), ButtonBorderStyle.Solid)
            If Image IsNot Nothing Then
                Dim x As Integer = (Width - Image.Width) \ 2
                If ImageAlign = ContentAlignment.MiddleLeft OrElse ImageAlign = ContentAlignment.TopLeft OrElse ImageAlign = ContentAlignment.BottomLeft Then x = 4
                If ImageAlign = ContentAlignment.MiddleRight OrElse ImageAlign = ContentAlignment.TopRight OrElse ImageAlign = ContentAlignment.BottomRight Then x = Width - Image.Width - 4
                e.Graphics.DrawImage(Image, x, (Height - Image.Height) \ 2, Image.Width, Image.Height)
            End If
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText),
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
        End Sub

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
