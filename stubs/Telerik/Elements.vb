' Stand-in for Telerik.WinControls (not the real library): the visual element model of the
' members src/ sets, kept as plain properties; an element bound to a WinForms control passes its
' colours and font on to it.
Namespace Telerik.WinControls
    Public Enum BorderBoxStyle
        SingleBorder
        FourBorders
    End Enum

    ''' <summary>src/ sets a mode by number only.</summary>
    Public Enum BorderDrawModes
        RightOverTop = 0
    End Enum

    Public Enum ElementVisibility
        Visible
    End Enum

    Public Enum GradientStyles
        Solid
    End Enum

    Public Class RadElement
        Private ReadOnly owner As Control
        Private backColorValue As Color = Color.Empty
        Private foreColorValue As Color = Color.Empty
        Private fontValue As Font

        Public Sub New(Optional ByVal owner As Control = Nothing)
            Me.owner = owner
        End Sub

        Public Property BackColor As Color
            Get
                Return backColorValue
            End Get
            Set(value As Color)
                backColorValue = value
                If owner IsNot Nothing Then owner.BackColor = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return foreColorValue
            End Get
            Set(value As Color)
                foreColorValue = value
                If owner IsNot Nothing Then owner.ForeColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return fontValue
            End Get
            Set(value As Font)
                fontValue = value
                If owner IsNot Nothing Then owner.Font = value
            End Set
        End Property

        ''' <summary>
        ''' In this stub these only store the value and change nothing on screen. In Telerik, the
        ''' gradient, padding, visibility and border settings of a visual element change how it is
        ''' painted.
        ''' </summary>
        Public Property BackColor2 As Color
        Public Property NumberOfColors As Integer = 1
        Public Property Padding As Padding
        Public Property Visibility As ElementVisibility = ElementVisibility.Visible
        Public Property ApplyShapeToControl As Boolean
        Public Property BorderBoxStyle As BorderBoxStyle
        Public Property BorderDrawMode As BorderDrawModes
        Public Property BorderGradientStyle As GradientStyles
        Public Property BorderColor As Color
        Public Property BorderTopColor As Color
        Public Property BorderBottomColor As Color
        Public Property BorderLeftColor As Color
        Public Property BorderRightColor As Color
        Public Property BorderWidth As Single
        Public Property BorderTopWidth As Single
        Public Property BorderBottomWidth As Single
    End Class
End Namespace
