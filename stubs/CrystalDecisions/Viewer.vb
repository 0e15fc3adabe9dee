' Stand-in for the Crystal Reports viewer (not the real library): shows the report's parameters
' as a heading and its rows in a grid.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms
    Public Enum ToolPanelViewType
        None
    End Enum

    Public Class CrystalReportViewer
        Inherits UserControl

        Public ReadOnly Heading As New Label()
        Public ReadOnly Grid As New DataGridView()
        Private source As Object

        Public Sub New()
            Heading.Dock = DockStyle.Top
            Heading.AutoSize = False
            Heading.Height = 80
            Heading.Font = New Font("Segoe UI", 9, FontStyle.Bold)
            Grid.Dock = DockStyle.Fill
            Grid.ReadOnly = True
            Grid.AllowUserToAddRows = False
            Grid.RowHeadersVisible = False
            Controls.Add(Grid)
            Controls.Add(Heading)
        End Sub

        ''' <summary>
        ''' These only store the value here; in the library they show or hide the viewer's buttons,
        ''' status bar and panels.
        ''' </summary>
        Public Property ActiveViewIndex As Integer
        Public Property DisplayBackgroundEdge As Boolean
        Public Property DisplayStatusBar As Boolean
        Public Property ShowCloseButton As Boolean
        Public Property ShowCopyButton As Boolean
        Public Property ShowExportButton As Boolean
        Public Property ShowGotoPageButton As Boolean
        Public Property ShowGroupTreeButton As Boolean
        Public Property ShowParameterPanelButton As Boolean
        Public Property ShowRefreshButton As Boolean
        Public Property ShowTextSearchButton As Boolean
        Public Property ShowZoomButton As Boolean
        Public Property ToolPanelView As ToolPanelViewType

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(value As Object)
                source = value
                Dim report As ReportDocument = TryCast(value, ReportDocument)
                ' A source that is not a ReportDocument, such as a report file path, blanks the
                ' view instead of loading it.
                If report Is Nothing Then
                    Heading.Text = ""
                    Grid.DataSource = Nothing
                    Exit Property
                End If
                Dim lines As New List(Of String)
                For Each p In report.ParameterValues
                    lines.Add(p.Key & ": " & Convert.ToString(p.Value))
                Next
                Heading.Text = String.Join(vbCrLf, lines)
                ' Mono's grid keeps its scroll to the current cell's column, out of range in a narrower table.
                If Grid.CurrentCell IsNot Nothing Then Grid.CurrentCell = Grid.Rows(Grid.CurrentCell.RowIndex).Cells(0)
                Grid.DataSource = report.Data
            End Set
        End Property
    End Class
End Namespace
