Imports System.Data.SqlClient
Imports System.XML
Imports Newtonsoft.Json
Module MConnJSON
    ''' <summary>
    ''' Base address put in front of each relative API path. JsonExecuteSecond receives an address
    ''' that JsonExecute has already prefixed, so it does not add this again.
    ''' </summary>
    Dim JSONPATH As String = MJsonVar.PATHJSONWH
    ''' <summary>
    ''' A WebClient runs one operation at a time, so separate clients serve the main request path,
    ''' its fallback pair, the raw POST path and the scalar path.
    ''' </summary>
    Private CLiDownload As New Net.WebClient
    Private CLiUpload As New Net.WebClient
    Private CLiUploadAuto As New Net.WebClient
    Private CLiDownloadSecond As New Net.WebClient
    Private CLiUploadSecond As New Net.WebClient
    Private CLiUploadScalar As New Net.WebClient
    ''' <summary>
    ''' Turns parallel 1-based arrays into one JSON object, and index 0 of both arrays is skipped.
    ''' Example: table "t", columns {"", "a", "b"} and values {"", "1", "x\y"} give "t":{"a" :
    ''' "1","b" : "x\\y"}. StartArr and EndArr wrap the braces as given, such as "[" and "]".
    ''' </summary>
    Public Function QInstJSON(ByVal TablePrm As String, ByVal ColPrm() As String, ByVal ValPrm() As String, Optional StartArr As String = "", Optional EndArr As String = "")
        Dim cntrC As Integer = ColPrm.Length - 1
        Dim QIsert As String = ""

        For cntr = 1 To cntrC
            ' Backslashes are doubled before quotes are escaped, because the reverse order would
            ' double the backslash added for each quote. Column names are inserted as given.
            QIsert = QIsert + """" + ColPrm(cntr) + """ : """ + ValPrm(cntr).Replace("\", "\\").Replace("""", "\""") + """"
            If cntr <> cntrC Then
                QIsert = QIsert + ","
            End If
        Next
        QIsert = StartArr + "{" + QIsert + "}" + EndArr
        If TablePrm <> "" Then
            QIsert = """" + TablePrm + """:" + QIsert
        End If
        Return QIsert

    End Function

    ''' <summary>
    ''' TQ holds JSON fragments from index 1. TQJSON(1, 1) is the HTTP method and TQJSON(1, 2) the
    ''' relative address. The result table comes back through dtx and the outcome through DValid.
    ''' </summary>
    Public Sub QExecuteJSON(ByVal TQ() As String, ByVal TQJSON(,) As String, ByRef dtx As DataTable, Optional varbracketstart As String = "", Optional varbracketend As String = "")
        dtx = New DataTable
        DValid = ""
        Dim TQy As String = ""
        Try

            ' Fragments are joined with commas, the last one without. CR and LF each become a
            ' literal \n, so a CRLF pair turns into \n\n. Example: {"", "{a}", "{b}"} gives "[
            ' {a}, {b}]".
            For cntr = 1 To TQ.Length - 1
                If cntr = TQ.Length - 1 Then
                    TQy = TQy + " " + TQ(cntr).Replace(Chr(13), "\n").Replace(Chr(10), "\n") + ""
                Else
                    TQy = TQy + " " + TQ(cntr).Replace(Chr(13), "\n").Replace(Chr(10), "\n") + ","
                End If

            Next
            TQy = "[" + varbracketstart + TQy + varbracketend + "]"
            Try
                ' A copy of the request body is written to a log file first, and a failure to
                ' write it does not stop the request.
                saveJsontoText(TQJSON(1, 1), TQJSON(1, 2), TQy)
            Catch ex As Exception

            End Try


            JsonExecute(TQy, TQJSON(1, 1), TQJSON(1, 2), dtx)
            If TQJSON(1, 1) = "POST" Then
                ' For POST the server's first row must carry status "1". An empty result makes
                ' Rows(0) throw, which the outer Catch turns into DValid "Error".
                If dtx.Rows(0).Item("status") = "1" Then
                    DValid = ""
                Else
                    DValid = "Error"
                End If
            End If

        Catch ex As Exception
            MsgBox(Err.Description)
            DValid = "Error"
        End Try

    End Sub

    ''' <summary>
    ''' Builds the same bracketed body as QExecuteJSON but only writes it to the given file,
    ''' overwriting it. Nothing is sent, and dtx stays an empty table.
    ''' </summary>
    Public Sub QCreateJSONRaw(ByVal vPathandNameInTXT As String, ByVal TQ() As String, ByVal TQJSON(,) As String, ByRef dtx As DataTable, Optional varbracketstart As String = "", Optional varbracketend As String = "")
        dtx = New DataTable
        DValid = ""
        Dim TQy As String = ""
        Try

            For cntr = 1 To TQ.Length - 1
                If cntr = TQ.Length - 1 Then
                    TQy = TQy + " " + TQ(cntr).Replace(Chr(13), "\n").Replace(Chr(10), "\n") + ""
                Else
                    TQy = TQy + " " + TQ(cntr).Replace(Chr(13), "\n").Replace(Chr(10), "\n") + ","
                End If

            Next
            TQy = "[" + varbracketstart + TQy + varbracketend + "]"
            Try
                Dim path As String
                Dim objStreamWriter As System.IO.StreamWriter

                path = vPathandNameInTXT
                objStreamWriter = My.Computer.FileSystem.OpenTextFileWriter(path, False)
                objStreamWriter.WriteLine(TQy)
                objStreamWriter.Close()
            Catch ex As Exception
                DValid = "Error"
            End Try

        Catch ex As Exception
            DValid = "Error"
        End Try

    End Sub
    ''' <summary>
    ''' Sends a finished JSON body as POST through its own client. An empty body sends nothing and
    ''' leaves dtJSON an empty table.
    ''' </summary>
    Public Sub QExecuteJSONRawPOST(ByVal QJSON As String, ByVal AddressJSON As String, ByRef dtJSON As DataTable)
        DValid = ""
        Try
            Dim RdStatus As String
            dtJSON = New DataTable
            ' These are process-wide settings, set again before each request so TLS 1.2 is in
            ' force whichever path runs first.
            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            CLiUploadAuto.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUploadAuto.Encoding = System.Text.Encoding.UTF8

            AddressJSON = JSONPATH & AddressJSON

            If QJSON <> "" Then


                RdStatus = CLiUploadAuto.UploadString(AddressJSON, "POST", QJSON)

                dtJSON = jsonToDataTable(RdStatus)
            End If
        Catch ex As Exception
            DValid = "Error"
            MsgBox(ex.Message)
            SDialog("Koneksi ke Server tidak terhubung" & vbCrLf & "Lanjutkan?")
            If ResConf <> "1" Then
            End If

        End Try
    End Sub
    Public Function jsonToDataTable(ByVal response As String) As DataTable
        ' Deserializing to a DataTable needs an array of objects, so a single object such as
        ' {"status":"1"} is wrapped and becomes a one-row table.
        If Not response.StartsWith("[") Then
            response = "[" & response & "]"
        End If
        Return JsonConvert.DeserializeObject(response, GetType(DataTable))
    End Function
    ''' <summary>
    ''' GET ignores QJSON and POST sends only a non-empty body. PUT and DELETE send QJSON as the
    ''' body. Any other method string only shows a message and leaves dtJSON empty.
    ''' </summary>
    Public Sub JsonExecute(ByVal QJSON As String, ByVal Method As String, ByVal AddressJSON As String, ByRef dtJSON As DataTable)
        Try
            Dim RdStatus As String
            dtJSON = New DataTable
            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            CLiDownload.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUpload.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUpload.Encoding = System.Text.Encoding.UTF8

            AddressJSON = JSONPATH & AddressJSON

            If Method = "GET" Then
                RdStatus = CLiDownload.DownloadString(AddressJSON)
                dtJSON = jsonToDataTable(RdStatus)
            ElseIf Method = "POST" Then
                If QJSON <> "" Then
                    RdStatus = CLiUpload.UploadString(AddressJSON, "POST", QJSON)
                    dtJSON = jsonToDataTable(RdStatus)
                End If
            ElseIf Method = "PUT" Then
                If AddressJSON <> "" Then
                    RdStatus = CLiUpload.UploadString(AddressJSON, "PUT", QJSON)
                    dtJSON = jsonToDataTable(RdStatus)
                End If
            ElseIf Method = "DELETE" Then
                If AddressJSON <> "" Then
                    RdStatus = CLiUpload.UploadString(AddressJSON, "DELETE", QJSON)
                    dtJSON = jsonToDataTable(RdStatus)
                End If
            Else
                MsgBox("GET/POST not selected")
            End If
        Catch ex As Exception
            ' This message comes from a client still busy with an earlier call. The request is
            ' repeated on the second client pair, with the address already prefixed.
            If Err.Description = "WebClient does not support concurrent I/O operations." Then
                JsonExecuteSecond(QJSON, Method, AddressJSON, dtJSON)
            Else
                ' The failed address, body and user name are logged through JsonTryCatch, which
                ' places the text inside a JSON string. Each value is therefore SQL-escaped by
                ' SqlText first and then JSON-escaped by JsonText.
                JsonTryCatch("insert into ztrycatch (apiname, content,createdname) values ('" & JsonText(SqlText(AddressJSON)) & "','" & JsonText(SqlText(QJSON)) & "','" & JsonText(SqlText(VUserName)) & "')", dt)
                SDialog("#DataError" & vbCrLf & "Lanjutkan?")
                ' Any answer other than "1" to the dialog ends the application.
                If ResConf <> "1" Then
                    Application.Exit()
                End If
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Mirrors JsonExecute on the second client pair and expects a fully prefixed address. On
    ''' failure it does not retry again but asks the user whether to continue.
    ''' </summary>
    Public Sub JsonExecuteSecond(ByVal QJSON As String, ByVal Method As String, ByVal AddressJSON As String, ByRef dtJSON As DataTable)
        Try
            Dim RdStatus As String
            dtJSON = New DataTable
            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            CLiDownloadSecond.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUploadSecond.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUploadSecond.Encoding = System.Text.Encoding.UTF8

            If Method = "GET" Then
                RdStatus = CLiDownloadSecond.DownloadString(AddressJSON)
                dtJSON = jsonToDataTable(RdStatus)
            ElseIf Method = "POST" Then
                If QJSON <> "" Then
                    RdStatus = CLiUploadSecond.UploadString(AddressJSON, "POST", QJSON)
                    dtJSON = jsonToDataTable(RdStatus)
                End If
            ElseIf Method = "PUT" Then
                If AddressJSON <> "" Then
                    RdStatus = CLiUploadSecond.UploadString(AddressJSON, "PUT", QJSON)
                    dtJSON = jsonToDataTable(RdStatus)
                End If
            ElseIf Method = "DELETE" Then
                If AddressJSON <> "" Then
                    RdStatus = CLiUploadSecond.UploadString(AddressJSON, "DELETE", QJSON)
                    dtJSON = jsonToDataTable(RdStatus)
                End If
            Else
                MsgBox("GET/POST not selected")
            End If
        Catch ex As Exception
            MsgBox(ShowError(Err.Description))
            SDialog("Koneksi ke Server tidak terhubung" & vbCrLf & "Lanjutkan?")
            If ResConf <> "1" Then
                Application.Exit()
            End If

        End Try
    End Sub
    Private Function JsonText(ByVal value As String) As String
        ' JsonConvert.ToString returns a quoted JSON literal, and dropping the first and last
        ' character keeps only the escaped content. Example: a"b becomes "a\"b" and then a\"b.
        Dim quoted As String = JsonConvert.ToString(value)
        Return quoted.Substring(1, quoted.Length - 2)
    End Function
    Public Sub JsonTryCatch(ByVal QJSON As String, ByRef dtJSON As DataTable)
        ' QJSON is a full SQL statement placed verbatim in the query field with a semicolon added,
        ' so callers must escape it beforehand.
        QJSON = "[{""query"":""" & QJSON & ";""}]"
        Dim AddressJSON As Object
        Dim RdStatus As String
        ' Every error is swallowed so that a failed log call never re-enters the error handling of
        ' JsonExecute.
        Try
            dtJSON = New DataTable
            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            CLiDownload.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUpload.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUpload.Encoding = System.Text.Encoding.UTF8

            AddressJSON = JSONPATH & "special"

            If QJSON <> "" Then
                RdStatus = CLiUpload.UploadString(AddressJSON, "POST", QJSON)
                dtJSON = jsonToDataTable(RdStatus)
            End If

        Catch
        End Try
    End Sub

    Public Sub JsonSpecial(ByVal QJSON As String, ByRef dtJSON As DataTable)
        ' A semicolon is appended and no bind fields are sent. The blank placeholder row is
        ' removed afterwards.
        JsonExecute(JsonParamBody(QJSON & ";", {}), "POST", "special", dtJSON)
        DropBlankRow(dtJSON)
    End Sub
    ''' <summary>The API answers "no rows" with one row of blank values; that row is dropped.</summary>
    Public Sub DropBlankRow(ByVal dtJSON As DataTable)
        Try
            ' The flag is set once any cell of the single row is non-empty. Only a row with every
            ' cell empty is removed, and tables with zero or several rows are left alone.
            If dtJSON.Rows.Count = 1 Then
                Dim AllBlank As Boolean = False
                For cntrC = 0 To dtJSON.Columns.Count - 1
                    If dtJSON.Rows(0).Item(cntrC).ToString <> "" Then
                        AllBlank = True
                    End If
                Next
                If Not AllBlank Then
                    dtJSON.Rows.RemoveAt(0)
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' For new SQL: the values travel beside the query as fields (name, value, name, value, ...)
    ''' and the API binds each as @name. The rows come back as JsonSpecial gives them.
    ''' </summary>
    Public Sub JsonSpecialPrm(ByVal QJSON As String, ByRef dtJSON As DataTable, ByVal ParamArray NameValue() As String)
        ' Unlike JsonSpecial, no semicolon is appended to the query here.
        JsonExecute(JsonParamBody(QJSON, NameValue), "POST", "special", dtJSON)
        DropBlankRow(dtJSON)
    End Sub
    Public Function JsonSpecialScalarPrm(ByVal QJSON As String, ByVal ParamArray NameValue() As String) As String
        ' JsonSpecialScalar returns Nothing after an error, and If turns that into an empty
        ' string. QJSON is still passed so that an empty query sends nothing.
        Return If(JsonSpecialScalar(QJSON, False, JsonParamBody(QJSON, NameValue)), "")
    End Function
    Public Function JsonParamBody(ByVal QJSON As String, ByVal NameValue() As String) As String
        Dim Body As New Newtonsoft.Json.Linq.JObject
        Body("query") = QJSON
        ' Names and values alternate. A trailing name without a value is ignored, a repeated name
        ' keeps the last value, and a name "query" replaces the query. Example: {"id", "5", "x"}
        ' gives [{"query":"...","id":"5"}].
        For i = 0 To NameValue.Length - 2 Step 2
            Body(NameValue(i)) = NameValue(i + 1)
        Next
        ' Serialized without indentation and wrapped in a one-element array, matching the
        ' bracketed bodies built by QExecuteJSON.
        Return "[" & Body.ToString(Newtonsoft.Json.Formatting.None) & "]"
    End Function
    ''' <summary>PrmBody, when given, is the request body in place of the one made of QJSON (JsonSpecialScalarPrm).</summary>
    Public Function JsonSpecialScalar(ByVal QJSON As String, Optional NumericResult As Boolean = False, Optional ByVal PrmBody As String = "") As String
        Try
            Dim RdStatus As String
            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            CLiUploadScalar.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUploadScalar.Encoding = System.Text.Encoding.UTF8
            RdStatus = ""
            ' An empty query sends no request and yields an empty string, or "0" when
            ' NumericResult is set.
            If QJSON <> "" Then

                RdStatus = CLiUploadScalar.UploadString(JSONPATH & "specialscalar", "POST", If(PrmBody <> "", PrmBody, JsonParamBody(QJSON & ";", {})))

            End If
            ' Line breaks are stripped so that a scalar answer such as "5" followed by CRLF
            ' compares as "5".
            RdStatus = RdStatus.Replace(vbLf, "")
            RdStatus = RdStatus.Replace(vbCr, "")

            If NumericResult Then
                If RdStatus = "" Then
                    ' The integer 0 is converted to the string "0" on assignment.
                    RdStatus = 0
                End If
            End If


            Return RdStatus
        Catch ex As Exception
            MsgBox(ShowError(Err.Description))
            ' The jump skips any Return, so after an error the function returns Nothing.
            GoTo EndProcess
        End Try
EndProcess:
    End Function
    Public Sub saveJsontoText(ByVal JsonType As String, ByVal JsonName As String, ByVal Content As String)
        ' Slashes in the address become # so that the address forms one file name instead of
        ' subfolders. The file is named by method, address and time to the second, and appending
        ' means calls within the same second share one file.
        JsonName = JsonName.Replace("\", "#").Replace("/", "#")
        Dim objStreamWriter As System.IO.StreamWriter
        Dim path As String
        Dim currDatetime As String = Format(Now, "yyyyMMddHHmmss")
        path = Application.StartupPath & "/jsonquery/" & JsonType & "_" & JsonName & "_" & currDatetime & ".txt"
        objStreamWriter = My.Computer.FileSystem.OpenTextFileWriter(path, True)
        objStreamWriter.WriteLine(Content)
        objStreamWriter.Close()
    End Sub
    ''' <summary>
    ''' Arrays are 1-based: ColPrm(1..) are joined with commas and WHRPrm(1..) with spaces. WHERE is
    ''' added only when the condition has non-space text, and AddPrm follows directly with no
    ''' separator. Example: table t, columns {"", "a", "b"}, conditions {"", "x=1"} and AddPrm "
    ''' LIMIT 1" give "Select a,b FROM t WHERE  x=1 LIMIT 1;".
    ''' </summary>
    Public Function QSlctStr(ByVal TablePrm As String, ByVal ColPrm() As String, ByVal WHRPrm() As String, Optional ByVal AddPrm As String = "")

        Dim cntrC As Integer = ColPrm.Length - 1
        Dim QColumn As String = ""
        For cntr = 1 To cntrC
            QColumn = QColumn + ColPrm(cntr)
            If cntr <> cntrC Then
                QColumn = QColumn + ","
            End If
        Next

        Dim cntrW As Integer = WHRPrm.Length - 1
        Dim QWHR As String = ""
        For cntr = 1 To cntrW
            QWHR = QWHR + " " + WHRPrm(cntr)
        Next

        Dim Query As String
        If QWHR.Replace(" ", "") <> "" Then
            Query = "Select " & QColumn & " FROM " & TablePrm & " WHERE " & QWHR & AddPrm & ";"
        Else
            Query = "Select " & QColumn & " FROM " & TablePrm & AddPrm & ";"
        End If

        Return Query
    End Function
    ''' <summary>
    ''' Each ColValPrm entry is a ready assignment such as name='x'. The statement always has a
    ''' WHERE clause, built from WHRPrm(1..) joined with spaces.
    ''' </summary>
    Public Function QUpdtStr(ByVal TablePrm As String, ByVal ColValPrm() As String, ByVal WHRPrm() As String)
        Dim cntrC As Integer = ColValPrm.Length - 1
        Dim cntrW As Integer = WHRPrm.Length - 1
        Dim QUpdate As String = ""
        Dim QWHR As String = ""
        Dim Query As String
        Dim cntfchar As Integer
        Dim cnt2fchar As Integer
        Dim cntcek As Integer
        For cntr = 1 To cntrC
            ' Only characters strictly between the first and last quote are escaped. The scan runs
            ' backwards so that each insert does not shift positions not yet checked, and the
            ' changed text is stored back into the caller's array. Example: name='O'Brien' has
            ' quotes at 5 and 13, so the quote at 7 gets a backslash, giving name='O\'Brien'. An
            ' entry with no quote gives an empty loop.
            cntfchar = ColValPrm(cntr).IndexOf("'")
            cnt2fchar = ColValPrm(cntr).LastIndexOf("'")
            For cntcek = cnt2fchar - 1 To cntfchar + 1 Step -1
                If ColValPrm(cntr)(cntcek) = "'" Or ColValPrm(cntr)(cntcek) = "\" Then
                    ColValPrm(cntr) = ColValPrm(cntr).Insert(cntcek, "\")
                End If
            Next
            QUpdate = QUpdate + ColValPrm(cntr)
            If cntr <> cntrC Then
                QUpdate = QUpdate + ","
            End If

        Next

        For cntr = 1 To cntrW
            QWHR = QWHR + " " + WHRPrm(cntr)
        Next
        Query = "UPDATE " & TablePrm & " SET " & QUpdate & " WHERE " & QWHR & ";"

        Return Query
    End Function
    ''' <summary>
    ''' Builds an INSERT from 1-based column and value arrays. Each value is quoted with backslash
    ''' escaping, doubling backslashes before escaping quotes. Example: table t, columns {"", "a",
    ''' "b"} and values {"", "it's", "GETLASTINDEX"} give "Insert into t (a,b) VALUES
    ''' ('it\'s',last_insert_id());".
    ''' </summary>
    Public Function QInstStr(ByVal TablePrm As String, ByVal ColPrm() As String, ByVal ValPrm() As String)

        Dim cntrC As Integer = ColPrm.Length - 1
        Dim QIsert As String = ""
        Dim Query As String
        Dim Qvalue As String = ""

        For cntr = 1 To cntrC
            QIsert = QIsert + ColPrm(cntr)
            ' The marker GETLASTINDEX is written as an unquoted last_insert_id() call instead of a
            ' literal.
            If ValPrm(cntr) <> "GETLASTINDEX" Then
                Qvalue = Qvalue + "'" + ValPrm(cntr).Replace("\", "\\").Replace("'", "\'") + "'"
            Else
                Qvalue = Qvalue + "last_insert_id()"
            End If
            If cntr <> cntrC Then
                QIsert = QIsert + ","
                Qvalue = Qvalue + ","
            End If

        Next

        Query = "Insert into " & TablePrm & " (" + QIsert + ") VALUES (" + Qvalue + ");"

        Return Query
    End Function

End Module
