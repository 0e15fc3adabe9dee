Imports Newtonsoft.Json

Module MConnJSONHRD
    ''' <summary>
    ''' Base address that JsonExecute_HRD and JsonSpecialScalar_HRD put in front of each endpoint
    ''' name, such as "pos_verification" or "specialscalar", to build the request URL.
    ''' </summary>
    Private JSONPATH_HRD As String = MJsonVar.PATHJSONHRD
    ''' <summary>
    ''' Indexed from 1 like the other arrays here, so slot 0 stays unused; after a valid login slots
    ''' 1 to 4 hold result, empid, empnik and empname, and otherwise they are empty strings.
    ''' </summary>
    Public VerificationLoginEZalvivia(4) As String
    Public EZalviviaData(3) As String

    Dim CLiDownload_HRD As New System.Net.WebClient 'these pretty much downloads 
    Dim CLiUpload_HRD As New System.Net.WebClient 'uploading strings and such   
    ''' <summary>
    ''' Each WebClient is shared module state, and a WebClient can run only one request at a time,
    ''' so separate clients are kept for the normal, retry and scalar paths.
    ''' </summary>
    Dim CLiUploadAuto_HRD As New System.Net.WebClient
    Dim CLiDownloadSecond_HRD As New System.Net.WebClient 'these pretty much downloads 
    Dim CLiUploadSecond_HRD As New System.Net.WebClient 'uploading strings and such   
    Dim CLiUploadScalar_HRD As New System.Net.WebClient

    Public Sub ClearVerificationEZalvivia()
        VerificationLoginEZalvivia(1) = ""
        VerificationLoginEZalvivia(2) = ""
        VerificationLoginEZalvivia(3) = ""
        VerificationLoginEZalvivia(4) = ""
    End Sub
    ''' <summary>
    ''' Clears the result slots first, so a failed or rejected login leaves them empty rather than
    ''' holding the previous user's values.
    ''' </summary>
    Public Sub CheckVerification(ByVal Vlogin As String, ByVal VPwd As String)
        VerificationLoginEZalvivia(1) = ""
        VerificationLoginEZalvivia(2) = ""
        VerificationLoginEZalvivia(3) = ""
        VerificationLoginEZalvivia(4) = ""
        ' ReDim to 2 gives indices 0 to 2; QInstJSON_HRD reads from index 1, so index 0 is
        ' ignored.
        ReDim TempCol(2), TempVal(2)
        TempCol(1) = "username" : TempCol(2) = "userpwd"
        TempVal(1) = Vlogin : TempVal(2) = VPwd
        Dim TQ(1) As String, TQJSON(1, 2) As String
        TQ(1) = QInstJSON_HRD("", TempCol, TempVal)
        TQJSON(1, 1) = "POST"
        TQJSON(1, 2) = "pos_verification"
        ' The endpoint name "pos_verification" also makes QExecuteJSON_HRD skip its file log, so
        ' the submitted username and password are not written to disk.
        Call QExecuteJSON_HRD(TQ, TQJSON, dt)
        ' AndAlso stops the Rows(0) read when the reply produced no rows.
        If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item("result") = "valid" Then
            VerificationLoginEZalvivia(1) = dt.Rows(0).Item("result")
            VerificationLoginEZalvivia(2) = dt.Rows(0).Item("empid")
            VerificationLoginEZalvivia(3) = dt.Rows(0).Item("empnik")
            VerificationLoginEZalvivia(4) = dt.Rows(0).Item("empname")
        End If
    End Sub

    ''' <summary>
    ''' Builds one flat JSON object from parallel 1-based column and value arrays. For example,
    ''' columns username and userpwd with values joe and p"w give {"username" : "joe","userpwd" :
    ''' "p\"w"}, and TablePrm "t" turns that into "t":{...}. Backslashes are escaped before quotes
    ''' so the added escapes are not doubled.
    ''' </summary>
    Function QInstJSON_HRD(ByVal TablePrm As String, ByVal ColPrm() As String, ByVal ValPrm() As String, Optional ByVal StartArr As String = "", Optional ByVal EndArr As String = "")
        'QInstJSON creates a string used for inserting with jsonservice.
        'serialized with the POST execution on JsonExecute
        Dim LnCol As Integer = ColPrm.Length - 1
        Dim i As Integer
        Dim Result As String = ""
        ' Uses the column count, so ValPrm must have at least as many elements as ColPrm, or
        ' ValPrm(i) throws.
        For i = 1 To LnCol
            Result &= """" & ColPrm(i) & """ : """ & ValPrm(i).Replace("\", "\\").Replace("""", "\""") & """"
            If i <> LnCol Then Result += ","
        Next
        Result = StartArr & "{" & Result & "}" & EndArr
        If TablePrm <> "" Then Result = """" & TablePrm & """:" & Result
        'Hasil -> "table":{"(InsertColumnName)" : "value","(InsertColumnName)" : "value"}
        Return (Result)
    End Function

    ''' <summary>
    ''' Joins TQ(1..n) into one JSON array, sends it with the method and endpoint in TQJSON(1,1) and
    ''' TQJSON(1,2), and reports success through DValid. Here DValid is "" when a POST reply's first
    ''' row has status "1", and "Error" otherwise.
    ''' </summary>
    Sub QExecuteJSON_HRD(ByVal TQ() As String, ByVal TQJSON(,) As String, ByRef dtx As DataTable, Optional ByVal varbracketstart As String = "", Optional ByVal varbracketend As String = "")
        dtx = New DataTable
        DValid = ""
        Dim TStr As String = ""
        Dim TLine As Integer 'baca jumlah panjang text string
        Try 'FORMAT TQJSON: {{json1,address1},{json2,address2}}
            ' Index 0 is skipped. TQ(1)=A and TQ(2)=B become "[ A, B]", and raw line breaks become
            ' the two characters \n so they stay valid inside JSON strings.
            For TLine = 1 To TQ.Length - 1
                If TLine = TQ.Length - 1 Then
                    TStr &= " " & TQ(TLine).Replace(vbCr, "\n").Replace(vbLf, "\n") & ""
                Else
                    TStr &= " " & TQ(TLine).Replace(vbCr, "\n").Replace(vbLf, "\n") & ","
                End If
            Next
            TStr = "[" & varbracketstart & TStr & varbracketend & "]"
            ' Logging failures are swallowed so that a file error never stops the request.
            Try
                If TQJSON(1, 2) <> "pos_verification" Then
                    saveJsontoText_HRD(TQJSON(1, 1), TQJSON(1, 2), TStr)
                End If
            Catch ex As Exception
            End Try
            JsonExecute_HRD(TStr, TQJSON(1, 1), TQJSON(1, 2), dtx) 'dkrm string json, post/get,json table/insert/delete

            If TQJSON(1, 1) = "POST" Then
                ' JsonExecute_HRD handles its own errors and can leave an empty table, in which
                ' case Rows(0) throws and the outer Catch sets DValid to "Error".
                If dtx.Rows(0).Item("status") = "1" Then
                    DValid = ""
                Else
                    DValid = "Error"
                End If
            End If
        Catch ex As Exception
            DValid = "Error"
        End Try
    End Sub

    Public Function jsonToDataTable(ByVal response As String) As DataTable
        ' A reply with no "[" is treated as a single object, so {"a":1} becomes [{"a":1}] and
        ' yields one row, since the DataTable converter reads an array of row objects.
        If Not response.Contains("[") Then
            response = "[" & response & "]"
        End If
        Return JsonConvert.DeserializeObject(response, GetType(DataTable))
    End Function

    ''' <summary>
    ''' Posts a query to the "special" endpoint. If the reply is exactly one row whose every column
    ''' reads as an empty string, that row is removed, so callers can treat it as "no result"
    ''' through Rows.Count = 0.
    ''' </summary>
    Public Sub JsonSpecial_HRD(ByVal QJSON As String, ByRef dtJSON As DataTable)
        JsonExecute_HRD(MConnJSON.JsonParamBody(QJSON & ";", {}), "POST", "special", dtJSON)
        Try
            If dtJSON.Rows.Count = 1 Then '--if result=1 row-->check is the value not null
                Dim valid As Boolean = False
                For iC As Integer = 0 To dtJSON.Columns.Count - 1
                    If dtJSON.Rows(0).Item(iC).ToString <> "" Then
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

    ''' <summary>
    ''' Returns the raw reply text of the "specialscalar" endpoint with line breaks removed. With
    ''' NumericResult, an empty reply becomes "0". An empty QJSON sends nothing and returns "" (or
    ''' "0"). After an error message the function returns Nothing.
    ''' </summary>
    Public Function JsonSpecialScalar_HRD(ByVal QJSON As String, Optional ByVal NumericResult As Boolean = False) As String
        Try

            ' These ServicePointManager settings are process-wide and affect every later request,
            ' not only this client.
            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

            CLiUploadScalar_HRD.Headers(System.Net.HttpRequestHeader.ContentType) = "application/json"
            CLiUploadScalar_HRD.Encoding = System.Text.Encoding.UTF8

            Dim ScalarRes As String = ""
            If QJSON <> "" Then
                ScalarRes = CLiUploadScalar_HRD.UploadString(JSONPATH_HRD & "specialscalar", "POST", MConnJSON.JsonParamBody(QJSON & ";", {}))
            End If
            ScalarRes = ScalarRes.Replace(vbLf, "")
            ScalarRes = ScalarRes.Replace(vbCr, "")
            If NumericResult Then
                ' The integer 0 is stored in a String variable, so callers receive "0".
                If ScalarRes = "" Then ScalarRes = 0
            End If
            JsonSpecialScalar_HRD = ScalarRes
        Catch ex As Exception
            MsgBox(ShowError(Err.Description))
        End Try
    End Function

    ''' <summary>
    ''' Sends QJSON to JSONPATH_HRD plus AddressJSON and converts the reply to dtJSON. GET ignores
    ''' QJSON, and a POST with an empty body sends nothing and leaves dtJSON as an empty table.
    ''' </summary>
    Public Sub JsonExecute_HRD(ByVal QJSON As String, ByVal Method As String, ByVal AddressJSON As String, ByRef dtJSON As DataTable)
        Try
            dtJSON = New DataTable
            System.Net.ServicePointManager.Expect100Continue = True 'if program haspen update secure protocol 1.2
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

            Dim valueJson As String 'setting json
            CLiDownload_HRD.Headers(System.Net.HttpRequestHeader.ContentType) = "application/json" 'header content-type
            CLiUpload_HRD.Headers(System.Net.HttpRequestHeader.ContentType) = "application/json" 'header content-type
            CLiUpload_HRD.Encoding = System.Text.Encoding.UTF8
            ' AddressJSON is ByVal, so the prefixed URL changes only the local copy; it is this
            ' full URL that reaches the retry in the Catch block.
            AddressJSON = JSONPATH_HRD & AddressJSON 'set address untuk call data

            If Method = "GET" Then
                valueJson = CLiDownload_HRD.DownloadString(AddressJSON)
                dtJSON = jsonToDataTable(valueJson)
            ElseIf Method = "POST" Then
                If QJSON <> "" Then
                    valueJson = CLiUpload_HRD.UploadString(AddressJSON, "POST", QJSON)
                    dtJSON = jsonToDataTable(valueJson)
                End If
            ElseIf Method = "PUT" Then
                If AddressJSON <> "" Then
                    valueJson = CLiUpload_HRD.UploadString(AddressJSON, "PUT", QJSON)
                    dtJSON = jsonToDataTable(valueJson)
                End If
            ElseIf Method = "DELETE" Then
                If AddressJSON <> "" Then
                    valueJson = CLiUpload_HRD.UploadString(AddressJSON, "DELETE", QJSON)
                    dtJSON = jsonToDataTable(valueJson)
                End If
            Else
                MsgBox("GET/POST not selected")
            End If
        Catch ex As Exception
            ' A busy shared client raises this exact message. Only that case is retried on the
            ' second clients; any other failure asks the user whether to continue and exits the
            ' application unless ResConf is "1".
            If Err.Description = "WebClient does not support concurrent I/O operations." Then
                Call JsonExecuteSecond(QJSON, Method, AddressJSON, dtJSON)
            Else
                Call SDialog("Koneksi ke Server tidak terhubung" & vbCrLf & "Lanjutkan?")
                If ResConf <> "1" Then Application.Exit()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Same dispatch as JsonExecute_HRD, but through the second pair of clients. It does not add
    ''' JSONPATH_HRD, so AddressJSON must already be a full URL.
    ''' </summary>
    Public Sub JsonExecuteSecond_HRD(ByVal QJSON As String, ByVal Method As String, ByVal AddressJSON As String, ByRef dtJSON As DataTable)
        Try
            dtJSON = New DataTable
            System.Net.ServicePointManager.Expect100Continue = True 'if program haspen update secure protocol 1.2
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

            Dim valueJson As String 'setting json
            CLiDownloadSecond_HRD.Headers(System.Net.HttpRequestHeader.ContentType) = "application/json" 'header content-type
            CLiUploadSecond_HRD.Headers(System.Net.HttpRequestHeader.ContentType) = "application/json" 'header content-type
            CLiUploadSecond_HRD.Encoding = System.Text.Encoding.UTF8

            If Method = "GET" Then
                valueJson = CLiDownloadSecond_HRD.DownloadString(AddressJSON)
                dtJSON = jsonToDataTable(valueJson)
            ElseIf Method = "POST" Then
                If QJSON <> "" Then
                    valueJson = CLiUploadSecond_HRD.UploadString(AddressJSON, "POST", QJSON)
                    dtJSON = jsonToDataTable(valueJson)
                End If
            ElseIf Method = "PUT" Then
                If AddressJSON <> "" Then
                    valueJson = CLiUploadSecond_HRD.UploadString(AddressJSON, "PUT", QJSON)
                    dtJSON = jsonToDataTable(valueJson)
                End If
            ElseIf Method = "DELETE" Then
                If AddressJSON <> "" Then
                    valueJson = CLiUploadSecond_HRD.UploadString(AddressJSON, "DELETE", QJSON)
                    dtJSON = jsonToDataTable(valueJson)
                End If
            Else
                MsgBox("GET/POST not selected")
            End If

        Catch ex As Exception
            ' Unlike the first path, this shows the error text before asking whether to continue.
            MsgBox(ShowError(Err.Description))
            Call SDialog("Koneksi ke Server tidak terhubung" & vbCrLf & "Lanjutkan?")
            If ResConf <> "1" Then Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Appends Content to a file under the startup folder's jsonquery directory, named
    ''' method_endpoint_timestamp.txt.
    ''' </summary>
    Public Sub saveJsontoText_HRD(ByVal JsonType As String, ByVal JsonName As String, ByVal Content As String)
        ' Endpoint names such as "a/b" contain slashes that would otherwise be read as folders in
        ' the path, so each slash becomes "#".
        JsonName = JsonName.Replace("\", "#").Replace("/", "#")
        Dim objWriter As IO.StreamWriter
        Dim jsonFile As String
        ' The timestamp has second precision and the writer opens in append mode, so two requests
        ' in the same second to the same endpoint share one file.
        Dim tstamp As String = Format(Now, "yyyyMMddHHmmss")
        jsonFile = Application.StartupPath & "/jsonquery/" & JsonType & "_" & JsonName & "_" & tstamp & ".txt"
        objWriter = My.Computer.FileSystem.OpenTextFileWriter(jsonFile, True)
        objWriter.WriteLine(Content)
        objWriter.Close()
    End Sub

End Module
