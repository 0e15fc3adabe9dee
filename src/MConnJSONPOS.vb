Imports Newtonsoft.Json

Module MConnJSONPOS
    ''' <summary>
    ''' Copied from MJsonVar.PATHJSONPOS once, when this module's fields are initialised, so later
    ''' changes made to PATHJSONPOS by SetProgramType or SetApiHost are not seen here.
    ''' </summary>
    Dim JSONPATH_POS As String = MJsonVar.PATHJSONPOS
    ''' <summary>
    ''' A WebClient runs one request at a time, so each role has its own client. JsonExecute_POS
    ''' uses CLiDownload_POS and CLiUpload_POS, JsonExecuteSecond_POS uses the "Second" pair, and
    ''' JsonSpecialScalar_POS uses CLiUploadScalar_POS.
    ''' </summary>
    Dim CLiDownload_POS As New Net.WebClient
    Dim CLiUpload_POS As New Net.WebClient
    Dim CLiUploadAuto_POS As New Net.WebClient
    Dim CLiDownloadSecond_POS As New Net.WebClient
    Dim CLiUploadSecond_POS As New Net.WebClient
    Dim CLiUploadScalar_POS As New Net.WebClient
    ''' <summary>
    ''' Builds one JSON object from the parallel arrays ColPrm and ValPrm, starting at index 1. For
    ''' example, ColPrm {"", "id", "note"}, ValPrm {"", "7", "5"""} and TablePrm "item" give
    ''' "item":{"id" : "7","note" : "5\""}. ValPrm needs at least as many elements as ColPrm.
    ''' </summary>
    Public Function QInstJSON_POS(ByVal TablePrm As String, ByVal ColPrm() As String, ByVal ValPrm() As String, Optional ByVal StartArr As String = "", Optional ByVal EndArr As String = "")
        Dim maxcolumns As Integer = ColPrm.Length - 1
        Dim Result As String = ""
        ' Index 0 is skipped, so arrays of length 1 produce "{}".
        For i As Integer = 1 To maxcolumns
            ' Backslashes are escaped before quotes. In the other order, the backslash added for
            ' each quote would itself be doubled.
            Result &= """" & ColPrm(i) & """ : """ & ValPrm(i).Replace("\", "\\").Replace("""", "\""") & """"
            If Not (i = maxcolumns) Then
                Result &= ","
            End If
        Next
        ' StartArr and EndArr go outside the braces, for example "[" and "]" to make a one-element
        ' array.
        Result = StartArr & "{" & Result & "}" & EndArr
        If Not TablePrm = "" Then
            Result = """" & TablePrm & """" & ":" & Result
        End If

        Return Result


    End Function

    ''' <summary>
    ''' Joins TQ(1..) into a JSON array and writes it to a log file. It then sends the array through
    ''' JsonExecute_POS, with TQJSON(1,1) as the method and TQJSON(1,2) as the endpoint. DValid ends
    ''' as "" on success or "Error".
    ''' </summary>
    Public Sub QExecuteJSON_POS(ByVal TQ() As String, ByVal TQJSON(,) As String, ByRef dtx As DataTable, Optional ByVal varbracketstart As String = "", Optional ByVal varbracketend As String = "")
        dtx = New DataTable
        ' Reset first so a result left by an earlier call is never reported for this one.
        DValid = ""
        Dim TStr As String = ""
        Try
            ' TQ(0) is ignored. Each CR and each LF becomes the two characters \n, so a CRLF
            ' becomes \n\n and no raw line break reaches the JSON.
            For i As Integer = 1 To TQ.Length - 1
                If i = TQ.Length - 1 Then
                    TStr &= " " & TQ(i).Replace(vbCr, "\n").Replace(vbLf, "\n") & ""
                Else
                    TStr &= " " & TQ(i).Replace(vbCr, "\n").Replace(vbLf, "\n") & ","
                End If
            Next

            ' For example, TQ {"", "{a}", "{b}"} with no brackets gives "[ {a}, {b}]".
            TStr = "[" & varbracketstart & TStr & varbracketend & "]"


            ' A failure to write the log file is ignored so that the request is still sent.
            Try
                saveJsontoText_POS(TQJSON(1, 1), TQJSON(1, 2), TStr)
            Catch ex As Exception

            End Try

            JsonExecute_POS(TStr, TQJSON(1, 1), TQJSON(1, 2), dtx)
            ' JsonExecute_POS handles its own errors and leaves an empty table when a request
            ' fails. For POST, Rows(0) then throws and the outer Catch sets "Error". A missing
            ' status column or any status other than "1" also gives "Error". Other methods keep
            ' DValid "".
            If TQJSON(1, 1) = "POST" Then
                If dtx.Rows(0)("status") = "1" Then
                    DValid = ""
                Else
                    DValid = "Error"
                End If
            End If
        Catch ex As Exception
            DValid = "Error"
        End Try

    End Sub
    ''' <summary>
    ''' The test is whether "[" appears anywhere in the text, not only at the start. Text without
    ''' one is wrapped, so a single object becomes a one-row table.
    ''' </summary>
    Public Function jsonToDataTable(ByVal response As String) As DataTable
        If Not (response.Contains("[")) Then
            response = "[" + response + "]"
        End If
        Return JsonConvert.DeserializeObject(response, GetType(DataTable))
    End Function

    ''' <summary>
    ''' Posts QJSON with ";" appended, and no parameters, to the "special" endpoint. If exactly one
    ''' row comes back and every value in it prints as empty, that row is removed so callers see
    ''' zero rows. Errors from that check are ignored.
    ''' </summary>
    Public Sub JsonSpecial_POS(ByVal QJSON As String, ByRef dtJSON As DataTable)
        JsonExecute_POS(MConnJSON.JsonParamBody(QJSON & ";", {}), "POST", "special", dtJSON)

        Try
            If dtJSON.Rows.Count = 1 Then
                Dim valid As Boolean = False
                For i As Integer = 0 To dtJSON.Columns.Count - 1
                    If Not dtJSON.Rows(0)(i).ToString = "" Then
                        valid = True
                    End If
                Next
                If Not valid Then
                    dtJSON.Rows.RemoveAt(0)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>JsonSpecial_POS for new SQL: the values are bound as @name, as in MConnJSON.JsonSpecialPrm.</summary>
    Public Sub JsonSpecialPrm_POS(ByVal QJSON As String, ByRef dtJSON As DataTable, ByVal ParamArray NameValue() As String)
        ' Unlike JsonSpecial_POS, no ";" is appended here, and the name/value pairs are passed on
        ' to JsonParamBody.
        JsonExecute_POS(MConnJSON.JsonParamBody(QJSON, NameValue), "POST", "special", dtJSON)
        MConnJSON.DropBlankRow(dtJSON)
    End Sub

    ''' <summary>
    ''' Posts QJSON to "specialscalar" on its own client and returns the reply text with CR and LF
    ''' removed. An empty QJSON sends nothing and returns "" ("0" when NumericResult is set). On an
    ''' exception it shows the error and returns Nothing.
    ''' </summary>
    Public Function JsonSpecialScalar_POS(ByVal QJSON As String, Optional ByVal NumericResult As Boolean = False) As String
        Dim ScalarRes As String
        Try
            ' Both settings are process-wide on ServicePointManager and affect every later
            ' connection, not only this client.
            Net.ServicePointManager.Expect100Continue = True
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            CLiUploadScalar_POS.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUploadScalar_POS.Encoding = System.Text.Encoding.UTF8

            ScalarRes = ""
            If Not QJSON = "" Then
                ScalarRes = CLiUploadScalar_POS.UploadString(JSONPATH_POS & "specialscalar", "POST", MConnJSON.JsonParamBody(QJSON & ";", {}))
            End If
            ScalarRes = ScalarRes.Replace(vbLf, "")
            ScalarRes = ScalarRes.Replace(vbCr, "")
            If NumericResult Then
                If ScalarRes = "" Then
                    ' The Integer 0 is converted to the String "0".
                    ScalarRes = 0
                End If
            End If
        Catch ex As Exception
            MsgBox(ShowError(Err.Description))
            Exit Function
        End Try
        Return ScalarRes
    End Function

    ''' <summary>
    ''' Prefixes the endpoint with JSONPATH_POS, sends the request with the given method and
    ''' converts the reply into dtJSON. dtJSON is replaced with an empty table first, so a skipped
    ''' or failed request leaves a table with no columns. The method test is case-sensitive, so
    ''' "get" falls through to the message.
    ''' </summary>
    Public Sub JsonExecute_POS(ByVal QJSON As String, ByVal Method As String, ByVal AddressJSON As String, ByRef dtJSON As DataTable)
        Dim valueJson As String
        Try
            dtJSON = New DataTable

            Net.ServicePointManager.Expect100Continue = True
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

            CLiDownload_POS.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUpload_POS.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUpload_POS.Encoding = System.Text.Encoding.UTF8


            ' The ByVal parameter now holds the full URL. The Catch block logs that URL and passes
            ' it to JsonExecuteSecond_POS, which therefore does not add the prefix again.
            AddressJSON = JSONPATH_POS & AddressJSON
            If Method = "GET" Then
                valueJson = CLiDownload_POS.DownloadString(AddressJSON)
                dtJSON = jsonToDataTable(valueJson)
            ElseIf Method = "POST" Then
                If Not QJSON = "" Then
                    ' A POST with an empty body sends nothing and leaves the empty table.
                    valueJson = CLiUpload_POS.UploadString(AddressJSON, "POST", QJSON)
                    dtJSON = jsonToDataTable(valueJson)
                End If
            ElseIf Method = "PUT" Then
                If Not AddressJSON = "" Then
                    valueJson = CLiUpload_POS.UploadString(AddressJSON, "PUT", QJSON)
                    dtJSON = jsonToDataTable(valueJson)
                End If
            ElseIf Method = "DELETE" Then
                If Not AddressJSON = "" Then
                    valueJson = CLiUpload_POS.UploadString(AddressJSON, "DELETE", QJSON)
                    dtJSON = jsonToDataTable(valueJson)
                End If
            Else
                MsgBox("GET/POST not selected")
                Exit Sub
            End If
        Catch ex As Exception
            ' This message is the one raised when the same WebClient is still busy with an earlier
            ' call. In that case the request is repeated once on the second pair of clients.
            If Err.Description = "WebClient does not support concurrent I/O operations." Then
                JsonExecuteSecond_POS(QJSON, Method, AddressJSON, dtJSON)

            Else
                ' For other errors, the URL, the body and VUserName are passed to JsonTryCatch as
                ' one insert statement, with single quotes doubled and body quotes escaped; the
                ' shared dt is used for its result. Then SDialog is shown, and unless ResConf is
                ' "1" afterwards the application exits.
                JsonTryCatch("insert into ztrycatch (apiname, content,createdname) values ('" & AddressJSON.Replace("'", "''") & "','" & QJSON.Replace("""", "\""").Replace("'", "''") & "','" & Replace(VUserName, "'", "''") & "')", dt)
                SDialog("Koneksi ke Server tidak terhubung" & vbNewLine & "Lanjutkan?")
                If Not ResConf = "1" Then
                    Application.Exit()
                End If
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Does the same dispatch as JsonExecute_POS on the "Second" clients, with AddressJSON used
    ''' exactly as given. A failure here is not retried; the error is shown, then the same
    ''' continue-or-exit dialog.
    ''' </summary>
    Public Sub JsonExecuteSecond_POS(ByVal QJSON As String, ByVal Method As String, ByVal AddressJSON As String, ByRef dtJSON As DataTable)
        Dim valueJson As String
        Try
            dtJSON = New DataTable

            Net.ServicePointManager.Expect100Continue = True
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

            CLiDownloadSecond_POS.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUploadSecond_POS.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUploadSecond_POS.Encoding = System.Text.Encoding.UTF8


            If Method = "GET" Then
                valueJson = CLiDownloadSecond_POS.DownloadString(AddressJSON)
                dtJSON = jsonToDataTable(valueJson)
            ElseIf Method = "POST" Then
                If Not QJSON = "" Then
                    valueJson = CLiUploadSecond_POS.UploadString(AddressJSON, "POST", QJSON)
                    dtJSON = jsonToDataTable(valueJson)
                End If
            ElseIf Method = "PUT" Then
                If Not AddressJSON = "" Then
                    valueJson = CLiUploadSecond_POS.UploadString(AddressJSON, "PUT", QJSON)
                    dtJSON = jsonToDataTable(valueJson)
                End If
            ElseIf Method = "DELETE" Then
                If Not AddressJSON = "" Then
                    valueJson = CLiUploadSecond_POS.UploadString(AddressJSON, "DELETE", QJSON)
                    dtJSON = jsonToDataTable(valueJson)
                End If
            Else
                MsgBox("GET/POST not selected")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ShowError(Err.Description))
            SDialog("Koneksi ke Server tidak terhubung" & vbNewLine & "Lanjutkan?")
            If Not ResConf = "1" Then
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes Content to jsonquery\type_name_timestamp.txt in the startup folder. Slashes in
    ''' JsonName become "#" so that endpoint paths do not turn into subfolders.
    ''' </summary>
    Public Sub saveJsontoText_POS(JsonType As String, JsonName As String, Content As String)
        JsonName = JsonName.Replace("\", "#").Replace("/", "#")
        Dim objWriter As System.IO.StreamWriter
        ' The stamp is precise to the second. Two calls with the same type and name in one second
        ' append to the same file, because the writer opens in append mode.
        Dim tstamp As String = Format(Now, "yyyyMMddHHmmss")
        Dim jsonFile As String = Application.StartupPath & "/jsonquery/" & JsonType & "_" & JsonName & "_" & tstamp & ".txt"
        objWriter = My.Computer.FileSystem.OpenTextFileWriter(jsonFile, True)
        objWriter.WriteLine(Content)
        objWriter.Close()

    End Sub

End Module
