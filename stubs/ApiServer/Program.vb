' Stand-in for the program's web API (not the real service, which can't be had here). It listens
' on 127.0.0.1 over plain HTTP and serves every base path the client names (WH, POS, HRD):
'   POST {base}special        [{"query":"<sql>", "<name>":"<value>", ...}] -> rows as JSON
'   POST {base}specialscalar  same body -> the first column of the first row as plain text
'   POST {base}<endpoint>     the endpoint's work in the database (see Endpoints*.vb)
'   GET  {base}<file>         a file of the patch folder (the launcher's files)
' Fields beside "query" are bound as parameters @name. Settings come from the environment:
' SYVILOR_API_PORT (8085), SYVILOR_DB (connection string), SYVILOR_PATCH (patch folder).
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading.Tasks

Module Program
    Public ConnectionString As String =
        If(Environment.GetEnvironmentVariable("SYVILOR_DB"),
           "Server=127.0.0.1;Port=3306;Database=syvilor;User ID=syvilor;Password=syvilor;AllowUserVariables=True;ConvertZeroDateTime=True")

    ''' <summary>Endpoint name to handler: the handler gets the body and an open connection.</summary>
    Public ReadOnly Endpoints As New Dictionary(Of String, Func(Of JArray, MySqlConnection, String))(StringComparer.OrdinalIgnoreCase)

    Sub Main()
        Dim port As String = If(Environment.GetEnvironmentVariable("SYVILOR_API_PORT"), "8085")
        RegisterEndpoints()
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("ApiServer listening on http://127.0.0.1:" & port & "/")
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Task.Run(Sub() Handle(context))
        End While
    End Sub

    ''' <summary>Each Endpoints*.vb file adds its handlers here.</summary>
    Sub RegisterEndpoints()
        For Each m In GetType(Program).Assembly.GetTypes().SelectMany(Function(t) t.GetMethods()).Where(Function(x) x.Name.StartsWith("Register_") AndAlso x.IsStatic)
            m.Invoke(Nothing, Nothing)
        Next
    End Sub

    Sub Handle(ByVal context As HttpListenerContext)
        Dim status As Integer = 200
        Dim answer As Byte()
        Dim contentType As String = "application/json"
        Try
            Dim name As String = context.Request.Url.AbsolutePath.TrimEnd("/"c)
            name = name.Substring(name.LastIndexOf("/"c) + 1)
            If context.Request.HttpMethod = "GET" Then
                answer = ServeFile(name)
                contentType = "application/octet-stream"
                If answer Is Nothing Then status = 404 : answer = Encoding.UTF8.GetBytes("not found")
            Else
                Dim body As String
                Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
                    body = reader.ReadToEnd()
                End Using
                answer = Encoding.UTF8.GetBytes(Dispatch(name, body))
            End If
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
            status = 500
            answer = Encoding.UTF8.GetBytes(ex.Message)
            contentType = "text/plain"
        End Try
        Try
            context.Response.StatusCode = status
            context.Response.ContentType = contentType
            context.Response.ContentLength64 = answer.Length
            context.Response.OutputStream.Write(answer, 0, answer.Length)
            context.Response.Close()
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>The launcher's files, from the patch folder.</summary>
    Function ServeFile(ByVal name As String) As Byte()
        Dim folder As String = If(Environment.GetEnvironmentVariable("SYVILOR_PATCH"), Path.Combine(AppContext.BaseDirectory, "patch"))
        Dim file As String = Path.Combine(folder, Path.GetFileName(Uri.UnescapeDataString(name)))
        If Not IO.File.Exists(file) Then Return Nothing
        Return IO.File.ReadAllBytes(file)
    End Function

    Function Dispatch(ByVal name As String, ByVal body As String) As String
        Dim request As JArray = JArray.Parse(If(body.TrimStart().StartsWith("["), body, "[" & body & "]"))
        Using conn As New MySqlConnection(ConnectionString)
            conn.Open()
            Select Case name.ToLowerInvariant()
                Case "special"
                    Return RowsToJson(Query(conn, CType(request(0), JObject), True))
                Case "specialscalar"
                    Dim rows As List(Of Dictionary(Of String, String)) = Query(conn, CType(request(0), JObject))
                    If rows.Count = 0 OrElse rows(0).Count = 0 Then Return ""
                    Return rows(0).Values.First()
            End Select
            If Not Endpoints.ContainsKey(name) Then Throw New InvalidOperationException("unknown endpoint " & name)
            Return Endpoints(name)(request, conn)
        End Using
    End Function

    ''' <summary>
    ''' Runs the "query" field with the other fields bound as @name. With BlankRow, a result
    ''' without rows comes back as one row of empty values, so the client still learns the columns
    ''' (MConnJSON.JsonSpecial drops that row again).
    ''' </summary>
    Function Query(ByVal conn As MySqlConnection, ByVal item As JObject, Optional ByVal BlankRow As Boolean = False) As List(Of Dictionary(Of String, String))
        Dim prm As New Dictionary(Of String, Object)
        For Each p As JProperty In item.Properties()
            If p.Name <> "query" Then prm(p.Name) = p.Value.ToString()
        Next
        Return Rows(conn, item("query").ToString(), prm, Nothing, BlankRow)
    End Function

    ''' <summary>The rows of the first result that has columns, each value as text.</summary>
    Function Rows(ByVal conn As MySqlConnection, ByVal sql As String, Optional ByVal prm As Dictionary(Of String, Object) = Nothing, Optional ByVal tx As MySqlTransaction = Nothing, Optional ByVal BlankRow As Boolean = False) As List(Of Dictionary(Of String, String))
        Dim result As New List(Of Dictionary(Of String, String))
        Using cmd As New MySqlCommand(sql, conn, tx)
            If prm IsNot Nothing Then
                For Each p In prm
                    cmd.Parameters.AddWithValue("@" & p.Key, p.Value)
                Next
            End If
            Using r As MySqlDataReader = cmd.ExecuteReader()
                Do
                    If r.FieldCount > 0 Then
                        If BlankRow AndAlso Not r.HasRows Then
                            Dim blank As New Dictionary(Of String, String)
                            For i As Integer = 0 To r.FieldCount - 1
                                blank(r.GetName(i)) = ""
                            Next
                            result.Add(blank)
                        End If
                        While r.Read()
                            Dim row As New Dictionary(Of String, String)
                            For i As Integer = 0 To r.FieldCount - 1
                                row(r.GetName(i)) = AsText(r, i)
                            Next
                            result.Add(row)
                        End While
                        Exit Do
                    End If
                Loop While r.NextResult()
            End Using
        End Using
        Return result
    End Function

    Function AsText(ByVal r As MySqlDataReader, ByVal i As Integer) As String
        If r.IsDBNull(i) Then Return ""
        Dim v As Object = r.GetValue(i)
        If TypeOf v Is DateTime Then
            Return CType(v, DateTime).ToString(If(r.GetDataTypeName(i).ToUpperInvariant() = "DATE", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"))
        End If
        If TypeOf v Is Byte() Then Return Encoding.UTF8.GetString(CType(v, Byte()))
        Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
    End Function

    Function RowsToJson(ByVal rows As List(Of Dictionary(Of String, String))) As String
        Return Newtonsoft.Json.JsonConvert.SerializeObject(rows)
    End Function

    ''' <summary>Runs a statement with parameters and gives the rows it changed.</summary>
    Function Exec(ByVal conn As MySqlConnection, ByVal tx As MySqlTransaction, ByVal sql As String, ByVal ParamArray nameValue() As Object) As Long
        Using cmd As New MySqlCommand(sql, conn, tx)
            For i As Integer = 0 To nameValue.Length - 2 Step 2
                cmd.Parameters.AddWithValue("@" & nameValue(i).ToString(), nameValue(i + 1))
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>The first value of a statement with parameters, "" when there is none.</summary>
    Function Scalar(ByVal conn As MySqlConnection, ByVal tx As MySqlTransaction, ByVal sql As String, ByVal ParamArray nameValue() As Object) As String
        Using cmd As New MySqlCommand(sql, conn, tx)
            For i As Integer = 0 To nameValue.Length - 2 Step 2
                cmd.Parameters.AddWithValue("@" & nameValue(i).ToString(), nameValue(i + 1))
            Next
            Dim v As Object = cmd.ExecuteScalar()
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
        End Using
    End Function

    ''' <summary>An endpoint's answer: one object with status and the given fields.</summary>
    Function Answer(ByVal status As String, ByVal ParamArray nameValue() As String) As String
        Dim o As New JObject()
        o("status") = status
        For i As Integer = 0 To nameValue.Length - 2 Step 2
            o(nameValue(i)) = nameValue(i + 1)
        Next
        Return New JArray(o).ToString(Newtonsoft.Json.Formatting.None)
    End Function

    ''' <summary>A field of a request object as text, "" when missing.</summary>
    Function Field(ByVal item As JToken, ByVal name As String) As String
        Dim v As JToken = item(name)
        If v Is Nothing Then Return ""
        Return v.ToString()
    End Function
End Module
