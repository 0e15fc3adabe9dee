' Stand-in for Telerik's RadTreeView (not the real library), built on a TreeView: a node is
' created with its key as Name, NodeFormatting lets the form style each node as it is drawn, and
' a click on a node selects it and raises NodeMouseClick.
Imports Telerik.WinControls

Namespace Telerik.WinControls.UI
    Public Class RadTreeNode
        Inherits TreeNode

        Public Sub New(ByVal name As String)
            MyBase.New(name)
            Me.Name = name
        End Sub

        Public Property BackColor2 As Color
        Public Property ItemHeight As Integer

        Public Property Font As Font
            Get
                Return NodeFont
            End Get
            Set(value As Font)
                NodeFont = value
            End Set
        End Property
    End Class

    Public Class RadTreeViewElement
        Inherits RadElement

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        Public Property NodeSpacing As Integer
    End Class

    Public Class TreeNodeFormattingEventArgs
        Inherits EventArgs

        Public ReadOnly Property NodeElement As New RadElement()
    End Class

    ''' <summary>
    ''' In this stub the args carry no node, unlike Telerik's RadTreeViewEventArgs, which give the
    ''' node the event is about.
    ''' </summary>
    Public Class RadTreeViewEventArgs
        Inherits EventArgs
    End Class

    Public Class RadTreeView
        Inherits TreeView

        Public Shadows Event NodeMouseClick As EventHandler(Of RadTreeViewEventArgs)
        Public Event NodeFormatting As EventHandler(Of TreeNodeFormattingEventArgs)

        Public Sub New()
            TreeViewElement = New RadTreeViewElement(Me)
            DrawMode = TreeViewDrawMode.OwnerDrawText
            ItemHeight = 30
            FullRowSelect = True
        End Sub

        Public ReadOnly Property TreeViewElement As RadTreeViewElement

        Protected Overrides Sub OnNodeMouseClick(ByVal e As TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseClick(e)
            If e.Button <> MouseButtons.Left Then Exit Sub
            SelectedNode = e.Node
            If e.Node.Nodes.Count > 0 Then e.Node.Toggle()
            RaiseEvent NodeMouseClick(Me, New RadTreeViewEventArgs())
        End Sub

        Protected Overrides Sub OnDrawNode(ByVal e As DrawTreeNodeEventArgs)
            Dim node As RadTreeNode = CType(e.Node, RadTreeNode)
            ' Each draw gets a fresh element and no node, unlike Telerik, whose formatting args
            ' carry the node; in this stub only a bottom border set on the element is drawn.
            Dim args As New TreeNodeFormattingEventArgs()
            RaiseEvent NodeFormatting(Me, args)
            Dim bounds As New Rectangle(e.Bounds.X, e.Bounds.Y, Width - e.Bounds.X, e.Bounds.Height)
            Dim back As Color = If((e.State And TreeNodeStates.Selected) <> 0, Color.LightSkyBlue, If(node.BackColor.IsEmpty, BackColor, node.BackColor))
            Using b As New SolidBrush(back)
                e.Graphics.FillRectangle(b, bounds)
            End Using
            TextRenderer.DrawText(e.Graphics, node.Text, If(node.Font, Font), bounds, If(node.ForeColor.IsEmpty, ForeColor, node.ForeColor), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            Dim element As RadElement = args.NodeElement
            If element.BorderBottomWidth > 0 AndAlso Not element.BorderBottomColor.IsEmpty Then
                Using p As New Pen(element.BorderBottomColor, element.BorderBottomWidth)
                    e.Graphics.DrawLine(p, bounds.Left, bounds.Bottom - 1, bounds.Right, bounds.Bottom - 1)
                End Using
            End If
        End Sub
    End Class
End Namespace
