Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Windows.Forms

Module MReport
    ''' <summary>
    ''' Writes each row of dt as one comma-separated line, with no header row. CreateText overwrites
    ''' an existing file. Errors are ignored, and Finally still closes the writer, so a partly
    ''' written file can remain. An empty table gives an empty file.
    ''' </summary>
    Public Sub CreateCSVfile(ByVal dt As DataTable, ByVal strCSVPath As String)
        Dim SW As System.IO.StreamWriter = Nothing 'variable for write outPut data (csv file)
        Try
            SW = IO.File.CreateText(strCSVPath) 'create file in your path .... don't forget add extension .csv

            ' This is true once CreateText has succeeded, because CreateText creates the file.
            If System.IO.File.Exists(strCSVPath) = True Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    For j As Integer = 0 To dt.Columns.Count - 1
                        ' A value holding a comma, a quote or a line break is quoted, its quotes doubled.
                        Dim Value As String = dt.Rows(i)(j).ToString()
                        ' For example, He said "hi", ok is written as "He said ""hi"", ok".
                        If Value.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then Value = """" & Value.Replace("""", """""") & """"
                        If Not j = dt.Columns.Count - 1 Then
                            SW.Write(Value + ",")  ' write a line of data
                        Else
                            SW.Write(Value + Environment.NewLine)  ' write a line of data
                        End If

                    Next
                Next
            End If

        Catch ex As Exception
        Finally
            If SW IsNot Nothing Then SW.Close()
        End Try

    End Sub

    ''' <summary>
    ''' ExpType 0 exports to Excel and 1 to PDF, both to the file at path. Any other value exports
    ''' with whatever options the report already holds. Errors are ignored, so the caller cannot
    ''' tell whether a file was written.
    ''' </summary>
    Public Sub ExpRep(ByVal objRep As ReportClass, ByVal ExpType As Integer, ByVal path As String)
        Try
            Dim DO1 As New DiskFileDestinationOptions
            Dim EO As ExportOptions
            Dim EFO As New ExcelFormatOptions
            Dim PEF As New PdfRtfWordFormatOptions

            DO1.DiskFileName = path

            EO = objRep.ExportOptions
            If ExpType = 0 Then
                EO.ExportDestinationType = ExportDestinationType.DiskFile
                EO.ExportFormatType = ExportFormatType.Excel
                EO.DestinationOptions = DO1
                EO.FormatOptions = EFO
            ElseIf ExpType = 1 Then
                EO.ExportDestinationType = ExportDestinationType.DiskFile
                EO.ExportFormatType = ExportFormatType.PortableDocFormat
                EO.DestinationOptions = DO1
                EO.FormatOptions = PEF
            End If
            objRep.Export(EO)
        Catch ex As Exception
        End Try
    End Sub
End Module
