' Stand-in for the Crystal Reports engine (not the real library, a renderer that can't be had
' here). A report keeps the data source and parameter values it is given; no .rpt layout is read.
' Export writes the parameters and rows as text to the named file.
Imports System.ComponentModel
Imports System.IO
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Shared
    Public Interface IParameterField
        ReadOnly Property Name As String
    End Interface

    Public Enum ExportDestinationType
        DiskFile
    End Enum

    Public Enum ExportFormatType
        Excel
        PortableDocFormat
    End Enum

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String
    End Class

    Public Class ExcelFormatOptions
    End Class

    Public Class PdfRtfWordFormatOptions
    End Class

    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class

    Public Class RequestContext
    End Class
End Namespace

Namespace CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class
End Namespace

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class Section
        Public Property Name As String
    End Class

    ''' <summary>A list that grows to the index asked for, as the report defines no layout.</summary>
    Public Class GrowingList(Of T As New)
        Private ReadOnly items As New List(Of T)

        ''' <summary>
        ''' Indexing past the end adds new default items and never throws, unlike the library's
        ''' section and parameter collections, which hold only what the report defines.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As T
            Get
                While items.Count <= index
                    items.Add(New T())
                End While
                Return items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New GrowingList(Of Section)
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField

        Public Property Name As String Implements IParameterField.Name
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New GrowingList(Of ParameterFieldDefinition)
    End Class

    Public Class ReportDocument
        Inherits Component

        Public ReadOnly Property ReportDefinition As New ReportDefinition()
        Public ReadOnly Property DataDefinition As New DataDefinition()
        Public ReadOnly Property ExportOptions As New ExportOptions()

        ''' <summary>The rows given by SetDataSource.</summary>
        Public ReadOnly Property Data As New DataTable()

        ''' <summary>Parameter names and values in the order they were set.</summary>
        Public ReadOnly Property ParameterValues As New List(Of KeyValuePair(Of String, Object))

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String

        Public Sub SetDataSource(ByVal source As Object)
            Data.Clear()
            Data.Columns.Clear()
            Dim table As DataTable = TryCast(source, DataTable)
            ' Only a DataSet's first table is copied into Data, whereas the library binds each
            ' table of a DataSet to the report's own tables.
            If TypeOf source Is DataSet AndAlso CType(source, DataSet).Tables.Count > 0 Then
                table = CType(source, DataSet).Tables(0)
            End If
            If table IsNot Nothing Then Data.Merge(table)
        End Sub

        ''' <summary>
        ''' Any name is stored, whereas the library throws for a parameter the report does not
        ''' define.
        ''' </summary>
        Public Sub SetParameterValue(ByVal name As String, ByVal value As Object)
            For i As Integer = 0 To ParameterValues.Count - 1
                If String.Equals(ParameterValues(i).Key, name, StringComparison.OrdinalIgnoreCase) Then
                    ParameterValues(i) = New KeyValuePair(Of String, Object)(name, value)
                    Return
                End If
            Next
            ParameterValues.Add(New KeyValuePair(Of String, Object)(name, value))
        End Sub

        Public Sub Export(ByVal options As ExportOptions)
            ' Format and destination type are ignored: plain text, the parameters then
            ' tab-separated rows, is written instead of a PDF or Excel file.
            Using w As New StreamWriter(CType(options.DestinationOptions, DiskFileDestinationOptions).DiskFileName, False)
                For Each p In ParameterValues
                    w.WriteLine(p.Key & ": " & Convert.ToString(p.Value))
                Next
                Dim names As New List(Of String)
                For Each c As DataColumn In Data.Columns
                    names.Add(c.ColumnName)
                Next
                w.WriteLine(String.Join(vbTab, names))
                For Each r As DataRow In Data.Rows
                    Dim cells As New List(Of String)
                    For Each v In r.ItemArray
                        cells.Add(Convert.ToString(v))
                    Next
                    w.WriteLine(String.Join(vbTab, cells))
                Next
            End Using
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class
End Namespace
