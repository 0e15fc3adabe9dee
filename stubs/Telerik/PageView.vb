' Stand-in for Telerik's RadPageView (not the real library), built on a TabControl: pages are
' tab pages, a page whose close button is visible shows an "x" that removes it, and removing a
' page raises PageRemoving first.
Imports System.ComponentModel
Imports Telerik.WinControls

Namespace Telerik.WinControls.UI
    Public Class RadPageViewButtonsPanel
        Public ReadOnly Property CloseButton As New RadElement()
    End Class

    Public Class RadPageViewItem
        Inherits RadElement

        Public ReadOnly Property ButtonsPanel As New RadPageViewButtonsPanel()
    End Class

    Public Class RadPageViewPage
        Inherits TabPage

        Public ReadOnly Property Item As New RadPageViewItem()
    End Class

    Public Class RadPageViewContentArea
        Inherits RadElement

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class RadPageViewStripElement
        Inherits RadElement

        Private ReadOnly view As RadPageView

        Public Sub New(Optional ByVal view As RadPageView = Nothing)
            Me.view = view
            ' The content area is bound to the whole view in this stub, so its colours and font go
            ' to the entire control. In Telerik the content area is only the region under the tab
            ' strip that holds the page.
            ContentArea = New RadPageViewContentArea(view)
        End Sub

        Public ReadOnly Property ContentArea As RadPageViewContentArea

        ''' <summary>The strip items of the pages, in page order.</summary>
        Public ReadOnly Property Items As IList(Of RadPageViewItem)
            Get
                Dim list As New List(Of RadPageViewItem)
                For Each page As RadPageViewPage In view.Pages
                    list.Add(page.Item)
                Next
                Return list
            End Get
        End Property
    End Class

    Public Class RadPageViewCancelEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal page As RadPageViewPage)
            Me.Page = page
        End Sub

        Public ReadOnly Property Page As RadPageViewPage
    End Class

    Public Class RadPageViewPageCollection
        Implements IEnumerable

        Private ReadOnly view As RadPageView

        Public Sub New(Optional ByVal view As RadPageView = Nothing)
            Me.view = view
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return view.Tabs.TabPages.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As RadPageViewPage
            Get
                Return CType(view.Tabs.TabPages(index), RadPageViewPage)
            End Get
        End Property

        Public Sub Add(ByVal page As RadPageViewPage)
            view.Tabs.TabPages.Add(page)
        End Sub

        Public Sub Insert(ByVal index As Integer, ByVal page As RadPageViewPage)
            view.Tabs.TabPages.Insert(index, page)
        End Sub

        ''' <summary>Raises PageRemoving; unless cancelled, the page leaves the view.</summary>
        Public Sub Remove(ByVal page As RadPageViewPage)
            Dim e As New RadPageViewCancelEventArgs(page)
            view.OnPageRemoving(e)
            If Not e.Cancel Then
                view.Tabs.TabPages.Remove(page)
                page.Dispose()
            End If
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return view.Tabs.TabPages.GetEnumerator()
        End Function
    End Class

    Public Class RadPageView
        Inherits UserControl

        Friend ReadOnly Tabs As New TabControl()
        Private Const CloseWidth As Integer = 18

        Public Event PageRemoving As EventHandler(Of RadPageViewCancelEventArgs)
        Public Event SelectedPageChanged As EventHandler

        Public Sub New()
            Pages = New RadPageViewPageCollection(Me)
            ViewElement = New RadPageViewStripElement(Me)
            RootElement = New RadElement(Me)
            Tabs.Dock = DockStyle.Fill
            Tabs.DrawMode = TabDrawMode.OwnerDrawFixed
            Tabs.Padding = New Point(CloseWidth, 4)
            Controls.Add(Tabs)
            AddHandler Tabs.DrawItem, AddressOf DrawTab
            AddHandler Tabs.MouseUp, AddressOf TabsMouseUp
            AddHandler Tabs.SelectedIndexChanged, Sub(s, e) RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Pages As RadPageViewPageCollection
        Public ReadOnly Property ViewElement As RadPageViewStripElement
        Public ReadOnly Property RootElement As RadElement

        Public Property SelectedPage As RadPageViewPage
            Get
                Return CType(Tabs.SelectedTab, RadPageViewPage)
            End Get
            Set(value As RadPageViewPage)
                Tabs.SelectedTab = value
            End Set
        End Property

        Protected Friend Sub OnPageRemoving(ByVal e As RadPageViewCancelEventArgs)
            RaiseEvent PageRemoving(Me, e)
        End Sub

        Private Function CloseBox(ByVal index As Integer) As Rectangle
            Dim r As Rectangle = Tabs.GetTabRect(index)
            Return New Rectangle(r.Right - CloseWidth, r.Top, CloseWidth, r.Height)
        End Function

        Private Function HasClose(ByVal index As Integer) As Boolean
            Return Pages(index).Item.ButtonsPanel.CloseButton.Visibility = ElementVisibility.Visible
        End Function

        Private Sub DrawTab(ByVal sender As Object, ByVal e As DrawItemEventArgs)
            Dim item As RadPageViewItem = Pages(e.Index).Item
            Dim back As Color = If(item.BackColor.IsEmpty, SystemColors.Control, item.BackColor)
            Dim fore As Color = If(item.ForeColor.IsEmpty, Color.Black, item.ForeColor)
            Using b As New SolidBrush(back)
                e.Graphics.FillRectangle(b, e.Bounds)
            End Using
            ' The caption always uses the tab control's font in this stub, and a Font set on the
            ' page's item is ignored. In Telerik the strip item is drawn with its own font.
            TextRenderer.DrawText(e.Graphics, Pages(e.Index).Text, Tabs.Font, e.Bounds, fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            If HasClose(e.Index) Then
                TextRenderer.DrawText(e.Graphics, "x", Tabs.Font, CloseBox(e.Index), fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
            End If
        End Sub

        Private Sub TabsMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            For i As Integer = 0 To Tabs.TabCount - 1
                If HasClose(i) AndAlso CloseBox(i).Contains(e.Location) Then
                    Tabs.SelectedIndex = i
                    Pages.Remove(Pages(i))
                    Exit For
                End If
            Next
        End Sub
    End Class
End Namespace
