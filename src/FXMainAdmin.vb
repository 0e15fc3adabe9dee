' Runs the admin main window, where a tree of menu nodes opens forms as tabs. Clicking a node
' embeds the matching form inside a new tab of the page view, or selects an existing tab with the
' same text. Loading builds the tree and the first tab, shows the user name and starts a
' background worker that keeps pinging a configured host and writes online or offline status into
' a label through a helper that moves the write onto the UI thread. Closing a tab closes its form,
' while the info tab is recreated at index 0; closing the window exits the application.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class FXMainAdmin
    Public Sub New()
        InitializeComponent()
    End Sub
    'IF THE PING SUCCEEDS THE CONNECTION IS ONLINE
    Private Sub BW1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BW1.DoWork
        ' The loop has no exit and no delay, so the worker pings continuously for the life of the
        ' process; it runs off the UI thread, which is why every label write goes through
        ' SetLabelText.
        Do While True
            Try
                ' A ping is only tried when the network reports available, and any exception
                ' thrown by Ping also yields the offline text.
                If My.Computer.Network.IsAvailable Then
                    If My.Computer.Network.Ping(My.Settings.PingHost) Then
                        SetLabelText(Me.lbkoneksi, "Internet Online")
                    Else
                        SetLabelText(Me.lbkoneksi, "Internet Offline")
                    End If
                Else
                    SetLabelText(Me.lbkoneksi, "Internet Offline")
                End If
            Catch ex As Exception
                SetLabelText(Me.lbkoneksi, "Internet Offline")
            End Try
        Loop
    End Sub
    Private Sub lbserver_TextChanged(sender As Object, e As EventArgs) Handles lbserver.TextChanged
        If Me.lbserver.Text.ToLower = "server online" Then
        Else
            Exit Sub
        End If
    End Sub
    Delegate Sub SetLabelTextInvoker(ByVal [label] As Label, ByVal Text As String)
    Public Sub SetLabelText(ByVal Label As Label, ByVal Text As String)
        ' When called from another thread, the method re-invokes itself on the label's owning
        ' thread; that second call takes the Else branch and sets Text. Invoke blocks the worker
        ' until the write is done.
        If Label.InvokeRequired Then
            Label.Invoke(New SetLabelTextInvoker(AddressOf SetLabelText), New Object() {Label, Text})
        Else
            Label.Text = Text
        End If
    End Sub
    'END
    Private Sub lbkoneksi_TextChanged(sender As Object, e As EventArgs) Handles lbkoneksi.TextChanged
        If Me.lbkoneksi.Text.ToLower = "internet online" Then
        Else
            Exit Sub
        End If
    End Sub
    'END
    'BUAT TREEVIEW
    Public Sub CreatedTreeView()
        Me.RTV1.TreeViewElement.BackColor = MainColor
        Me.RTV1.TreeViewElement.BorderBoxStyle = BorderBoxStyle.FourBorders
        Me.RTV1.TreeViewElement.BorderDrawMode = CType(10, BorderDrawModes)
        Me.RTV1.TreeViewElement.BorderTopColor = MainColor
        Me.RTV1.TreeViewElement.BorderRightColor = MainColor
        Me.RTV1.TreeViewElement.BorderLeftColor = MainColor
        Me.RTV1.TreeViewElement.BorderBottomColor = MainColor
        Me.RTV1.TreeViewElement.BorderWidth = 50
        Me.RTV1.TreeViewElement.Padding = New Padding(10, 0, 10, 0)
        Me.RTV1.TreeViewElement.NodeSpacing = 1
        Dim parent As New RadTreeNode("NUser")
        parent.Text = "USER"
        parent.Tag = "USER"
        Me.RTV1.Nodes.Add(parent)
        Dim i As Integer
        ' The counter i tracks the position of _node in Nodes, so Nodes.Item(i) is the same node.
        ' Roots get 9pt bold and children 8pt bold; with only the USER root added here, i is 0 on
        ' the single pass.
        For Each _node As RadTreeNode In Me.RTV1.Nodes
            _node.BackColor = Color.White
            _node.BackColor2 = Color.White
            _node.ForeColor = Color.Black
            _node.ItemHeight = 30
            _node.Font = New Font("Segoe UI", 9, FontStyle.Bold)
            For Each ChildNode As RadTreeNode In Me.RTV1.Nodes.Item(i).Nodes
                ChildNode.BackColor = Color.White
                ChildNode.BackColor2 = Color.White
                ChildNode.ForeColor = Color.Black
                ChildNode.ItemHeight = 30
                ChildNode.Font = New Font("Segoe UI", 8, FontStyle.Bold)
            Next
            i = i + 1
        Next
    End Sub
    'Subroutine Buat Form
    Public Sub CreatedForm(ByVal PrmForm As String, ByVal PrmTag As String)
        Dim FX As New Form
        Dim FXTemp As New Form
        ' Only "NUser" maps to a form; any other key leaves FX and FXTemp as the blank new forms
        ' created above.
        Select Case PrmForm
            Case "NUser"
                FX = FXUserManage
                FXTemp = New FXUserManage
        End Select
        ' A tag of "N/A" opens no tab at all.
        If PrmTag = "N/A" Then
            Exit Sub
        Else
            ' FXUserManage is the default instance. Once its handle exists, tabs are searched by
            ' text: a match is selected and creation skipped, otherwise the fresh FXTemp instance
            ' is hosted instead. Before the handle exists, the default instance itself is
            ' embedded.
            If FX.IsHandleCreated Then
                Dim Ada As Boolean
                Ada = False
                For ig As Integer = 0 To Me.PVMain.Pages.Count - 1
                    If Me.PVMain.Pages.Item(ig).Text = PrmTag Then
                        Me.PVMain.SelectedPage = Me.PVMain.Pages.Item(ig)
                        Ada = True
                    End If
                Next
                If Ada = False Then
                    FX = FXTemp
                Else
                    GoTo SkipCreate
                End If
            End If
            Dim PVT As New RadPageViewPage
            PVT.Text = PrmTag
            Me.PVMain.Pages.Add(PVT)
            PVT.Item.ButtonsPanel.CloseButton.Visibility = Telerik.WinControls.ElementVisibility.Visible
            Dim PBase As New Panel
            PBase.BackColor = SubColorLight
            PBase.Dock = DockStyle.Fill
            PVT.Controls.Add(PBase)
            ' A form must stop being top level before it can be parented inside a panel.
            FX.TopLevel = False
            FX.Parent = PBase
            FX.WindowState = System.Windows.Forms.FormWindowState.Normal
            FX.Dock = DockStyle.Fill
            FX.Visible = True
            PBase.Controls.Add(FX)
            FX.Show()
            FX.Activate()
            FormView(FX)
            Me.PVMain.SelectedPage = PVT
            ' The page Name is set to the form key so PageRemoving can map the tab back through
            ' CloseForm.
            Me.PVMain.SelectedPage.Name = PrmForm
            'ubah warna menu tambahan
            Dim pev As Telerik.WinControls.UI.RadPageViewStripElement = Me.PVMain.ViewElement
            ' The page just added owns the last strip item, so Count - 1 selects it for the
            ' highlight colours.
            pev.Items(pev.Items.Count - 1).NumberOfColors = 1
            pev.Items(pev.Items.Count - 1).BackColor = Color.LightSkyBlue
            pev.Items(pev.Items.Count - 1).ForeColor = Color.Black
            pev.Items(pev.Items.Count - 1).BorderBoxStyle = BorderBoxStyle.SingleBorder
            pev.Items(pev.Items.Count - 1).BorderColor = Color.LightSkyBlue
SkipCreate:
        End If
    End Sub
    ''' <summary>
    ''' Runs whenever a node element is formatted, giving each node a 1-pixel gray bottom border and
    ''' no top border.
    ''' </summary>
    Private Sub RTV1_NodeFormatting(sender As Object, e As TreeNodeFormattingEventArgs) Handles RTV1.NodeFormatting
        e.NodeElement.BorderBoxStyle = BorderBoxStyle.FourBorders
        e.NodeElement.BorderBottomColor = Color.Gray
        e.NodeElement.BorderTopColor = MainColor
        e.NodeElement.BorderBottomWidth = 1
        e.NodeElement.BorderTopWidth = 0
        e.NodeElement.BorderGradientStyle = GradientStyles.Solid
    End Sub

    Public Sub CreatedPageView()
        Me.PVMain.RootElement.ForeColor = MainColor
        Me.PVMain.RootElement.Font = New Font("Segoe UI", 9, FontStyle.Bold)
        Me.PVMain.ViewElement.BackColor = SubColorLight
        Me.PVMain.ViewElement.ContentArea.BackColor = MainColor
        ' Opens the USER tab at startup; the default instance has no handle yet, so it is embedded
        ' directly.
        CreatedForm("NUser", "USER")
    End Sub
    Private Sub PVMain_PageRemoving(sender As Object, e As RadPageViewCancelEventArgs) Handles PVMain.PageRemoving
        ' A page named "PVInfo" is replaced by a new one at index 0, so an info tab always
        ' remains. The check uses the page in the event args, the one being removed.
        If e.Page.Name = "PVInfo" Then
            Dim PNext As RadPageViewPage
            PNext = New RadPageViewPage
            PNext.Name = "PVInfo"
            PNext.Text = "INFORMASI"
            Me.PVMain.Pages.Insert(0, PNext)
            Me.PVMain.SelectedPage = PNext
        Else
            Try
                ' For "NUser" this closes the default FXUserManage instance, whichever instance
                ' the tab holds; other names close a new blank form. Exceptions are swallowed so
                ' the removal still proceeds.
                CloseForm(e.Page.Name).Close()
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Maps a tab name to a form; unknown names return a new empty Form, never Nothing.
    ''' </summary>
    Public Function CloseForm(ByVal PrmText As String) As System.Windows.Forms.Form
        Dim FX As New Form
        Select Case PrmText
            Case "NUser"
                FX = FXUserManage
        End Select
        Return FX
    End Function
    Private Sub FXMainAdmin_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Ending the application here also stops the endless worker loop.
        Application.Exit()
    End Sub
    Private Sub FXMainAdmin_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Call CreatedTreeView()
            Call CreatedPageView()
            Me.lbuser.Text = VUserName.ToUpper
            ' Checking IsBusy first avoids the exception RunWorkerAsync throws on a worker that is
            ' already running.
            If Me.BW1.IsBusy <> True Then
                Me.BW1.RunWorkerAsync()
            End If
        Catch ex As Exception
            ' Err.Description carries the message of the exception caught here.
            MsgBox(Err.Description)
        End Try
    End Sub
    Private Sub RTV1_NodeMouseClick(sender As Object, e As RadTreeViewEventArgs) Handles RTV1.NodeMouseClick
        ' Name selects the form to create and Tag becomes the tab text, both read from the
        ' selected node.
        CreatedForm(Me.RTV1.SelectedNode.Name, Me.RTV1.SelectedNode.Tag)
    End Sub
    Private Sub MSLogOut_Click(sender As Object, e As EventArgs) Handles MSLogOut.Click
        ' Restart ends this process and starts the application again from its startup form.
        Application.Restart()
    End Sub

    Private Sub MSChangePwd_Click(sender As Object, e As EventArgs) Handles MSChangePwd.Click
        FChangePassword.ShowDialog()
        FChangePassword.Activate()
    End Sub
End Class
