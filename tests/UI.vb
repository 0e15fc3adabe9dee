Imports System.Net
Imports System.Threading
Imports Newtonsoft.Json

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test steps on one UI thread, as the program runs, and answers the boxes that open
''' meanwhile (FConfirmation, FPopUpResult, a MsgBox) the way a user clicks them.
''' </summary>
Public Module UI
    Private ReadOnly Ready As New ManualResetEvent(False)
    Private Marshal As Form
    Private Started As Boolean
    Private Unhandled As Exception

    Private Sub Start()
        If Started Then Exit Sub
        Started = True
        Dim T As New Thread(Sub()
                                AddHandler Application.ThreadException, Sub(sender, e) Unhandled = e.Exception
                                Try
                                    Marshal = New Form With {.ShowInTaskbar = False, .Opacity = 0}
                                    Dim H = Marshal.Handle
                                Catch ex As Exception
                                    Unhandled = ex
                                    Marshal = Nothing
                                End Try
                                Ready.Set()
                                If Marshal IsNot Nothing Then Application.Run()
                            End Sub)
        T.SetApartmentState(ApartmentState.STA)
        T.IsBackground = True
        T.Start()
        ' When the run ends, the windows close and the UI thread stops before the domain's objects are
        ' finalized: libgdiplus frees a font badly while another thread draws (the test host then hangs).
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             If Marshal Is Nothing Then Exit Sub
                                                             Marshal.BeginInvoke(New MethodInvoker(AddressOf Application.ExitThread))
                                                             T.Join(10000)
                                                         End Sub
        ' No display (DISPLAY unset, or no X server on it) fails the tests instead of waiting.
        If Not Ready.WaitOne(60000) OrElse Marshal Is Nothing Then Throw New Exception("No window on DISPLAY " & Environment.GetEnvironmentVariable("DISPLAY"), Unhandled)
        Run(Sub()
                ' The test host reads its own config, so the program's settings are set here.
                SyviLor.My.MySettings.Default("ApiHost") = Db.ApiHost
                SyviLor.My.MySettings.Default("PingHost") = "127.0.0.1"
                SyviLor.My.MySettings.Default("LauncherHost") = Db.ApiHost
                MJsonVar.SetProgramType("")
            End Sub)
    End Sub

    ''' <summary>Runs the step on the UI thread; an exception in it fails the test.</summary>
    Public Sub Run(ByVal StepAction As Action)
        Start()
        Dim Failure As Exception = Nothing
        Marshal.Invoke(New MethodInvoker(Sub()
                                             Try
                                                 StepAction()
                                             Catch ex As Exception
                                                 Failure = ex
                                             End Try
                                         End Sub))
        If Failure Is Nothing Then Failure = Unhandled
        Unhandled = Nothing
        If Failure IsNot Nothing Then Throw New Exception("UI step failed", Failure)
    End Sub

    ''' <summary>
    ''' Runs the step and answers each box it opens with the next answer ("YES", "NO"; an
    ''' information box is closed with its OK). Gives the text of every box in order.
    ''' </summary>
    Public Function Answer(ByVal StepAction As Action, ParamArray Answers() As String) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Queue As New Queue(Of String)(Answers)
        Dim Answered As New HashSet(Of Form)
        Run(Sub()
                Dim Tm As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler Tm.Tick, Sub() AnswerOpenBox(Texts, Queue, Answered)
                Tm.Start()
                Try
                    StepAction()
                Finally
                    Tm.Stop()
                    Tm.Dispose()
                End Try
            End Sub)
        Return Texts
    End Function

    ''' <summary>A box stays visible until its modal loop ends, so one already answered is skipped.</summary>
    Private Sub AnswerOpenBox(ByVal Texts As List(Of String), ByVal Queue As Queue(Of String), ByVal Answered As HashSet(Of Form))
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not F.Visible OrElse Not Answered.Add(F) Then Continue For
            If TypeOf F Is FConfirmation Then
                Dim C As FConfirmation = F
                Texts.Add(C.lbconf.Text)
                Dim Reply As String = If(Queue.Count > 0 AndAlso C.BtnNo.Visible, Queue.Dequeue(), "YES")
                If Reply = "NO" Then C.BtnNo.PerformClick() Else C.BtnYes.PerformClick()
            ElseIf TypeOf F Is FPopUpResult Then
                Texts.Add(CType(F, FPopUpResult).lbinfo.Text)
                CType(F, FPopUpResult).BtnYes.PerformClick()
            ElseIf F.GetType().Name = "MessageBoxForm" Then
                ' Mono's MsgBox keeps its message in a field of its own.
                Dim Message = F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Texts.Add(If(Message Is Nothing, F.Text, CStr(Message.GetValue(F))))
                F.Close()
            End If
        Next
    End Sub

    ''' <summary>Lets the UI thread handle what is waiting, such as a tab's layout.</summary>
    Public Sub Pump()
        Run(Sub() Application.DoEvents())
    End Sub
End Module

''' <summary>Reads and writes the database through the stand-in API, apart from the program.</summary>
Public Module Db
    ''' <summary>The stand-in API: 127.0.0.1 on SYVILOR_API_PORT (8085), as .ci/services starts it.</summary>
    Public ReadOnly ApiHost As String = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("SYVILOR_API_PORT"), "8085")
    ''' <summary>The rows of a query; the API's blank row for "no rows" is dropped.</summary>
    Public Function Rows(ByVal Sql As String, ParamArray NameValue() As String) As DataTable
        Dim T As DataTable = JsonConvert.DeserializeObject(Of DataTable)(Post("special", Sql, NameValue))
        If T.Rows.Count = 1 AndAlso T.Rows(0).ItemArray.All(Function(v) Convert.ToString(v) = "") Then T.Rows.RemoveAt(0)
        Return T
    End Function

    Public Function Value(ByVal Sql As String, ParamArray NameValue() As String) As String
        Return Post("specialscalar", Sql, NameValue)
    End Function

    Private Function Post(ByVal Endpoint As String, ByVal Sql As String, ByVal NameValue() As String) As String
        Dim Body As New Newtonsoft.Json.Linq.JObject
        Body("query") = Sql
        For i = 0 To NameValue.Length - 2 Step 2
            Body(NameValue(i)) = NameValue(i + 1)
        Next
        Using C As New WebClient
            C.Headers(HttpRequestHeader.ContentType) = "application/json"
            C.Encoding = Text.Encoding.UTF8
            Return C.UploadString(ApiHost & "/syvilor/release/" & Endpoint, "[" & Body.ToString(Formatting.None) & "]")
        End Using
    End Function

    ''' <summary>A name no earlier run has used.</summary>
    Public Function Unique(ByVal Prefix As String) As String
        Return Prefix & DateTime.Now.ToString("HHmmssfff")
    End Function
End Module

''' <summary>The program's windows as a user reaches them.</summary>
Public Module Screens
    ''' <summary>
    ''' Inside a UI step: runs Open, which shows a modal T, and Drive on it (the newest T) once it
    ''' shows; the dialog is closed if still open. Fails when no T was shown.
    ''' </summary>
    Public Sub Dialog(Of T As Form)(ByVal Open As Action, ByVal Drive As Action(Of T))
        Dim Failure As Exception = Nothing
        Dim Shown As Boolean = False
        Dim Tm As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                Dim D As T = Application.OpenForms.OfType(Of T)().LastOrDefault(Function(x) x.Visible)
                                If D Is Nothing Then Exit Sub
                                Tm.Stop()
                                Shown = True
                                Try
                                    Drive(D)
                                Catch ex As Exception
                                    Failure = ex
                                End Try
                                If D.Visible Then D.Close()
                            End Sub
        Tm.Start()
        Open()
        Tm.Dispose()
        If Failure IsNot Nothing Then Throw Failure
        Assert.True(Shown, GetType(T).Name & " was not shown")
    End Sub

    ''' <summary>Types the text into the box as the keyboard does: the box's CharacterCasing applies.</summary>
    Public Sub Type(ByVal Box As TextBox, ByVal Text As String)
        Box.Text = ""
        Box.SelectedText = Text
    End Sub

    ''' <summary>Types into the login window and clicks LOGIN; gives the texts of the boxes shown.</summary>
    Public Function Login(ByVal UserName As String, ByVal Password As String) As List(Of String)
        Return UI.Answer(Sub()
                             Dim F As FLogin = SyviLor.My.MyProject.Forms.FLogin
                             F.Show()
                             F.tbusername.Text = UserName
                             Type(F.tbpassword, Password)
                             F.BtnLogin.PerformClick()
                         End Sub)
    End Function

    ''' <summary>FXMainAdmin after the seeded administrator has logged in.</summary>
    Public Function AdminWindow() As FXMainAdmin
        Dim Main As FXMainAdmin = Nothing
        UI.Run(Sub() If SyviLor.My.MyProject.Forms.FXMainAdmin.Visible Then Main = SyviLor.My.MyProject.Forms.FXMainAdmin)
        If Main Is Nothing Then
            Login("admin", "admin")
            UI.Run(Sub() Main = SyviLor.My.MyProject.Forms.FXMainAdmin)
        End If
        Return Main
    End Function

    ''' <summary>The form shown in a tab of a main window's page view.</summary>
    Public Function FormInPage(ByVal Page As TabPage) As Form
        Return Page.Controls(0).Controls.OfType(Of Form)().First()
    End Function

    ''' <summary>Clicks a grid cell as the mouse does: the cell becomes current and CellClick fires.</summary>
    Public Sub ClickCell(ByVal Grid As DataGridView, ByVal RowIndex As Integer, ByVal ColumnName As String)
        Dim Col As Integer = Grid.Columns(ColumnName).Index
        Grid.CurrentCell = Grid.Rows(RowIndex).Cells(Col)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(Col, RowIndex)})
    End Sub

    ''' <summary>Clicks a cell's content as the mouse does: the cell becomes current and CellContentClick fires.</summary>
    Public Sub ClickContent(ByVal Grid As DataGridView, ByVal RowIndex As Integer, ByVal ColumnName As String)
        Dim Col As Integer = Grid.Columns(ColumnName).Index
        Grid.CurrentCell = Grid.Rows(RowIndex).Cells(Col)
        GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(Col, RowIndex)})
    End Sub

    ''' <summary>Types the value into the cell's editor and ends the edit, as the user does.</summary>
    Public Sub EditCell(ByVal G As DataGridView, ByVal Row As Integer, ByVal Col As String, ByVal Value As String)
        G.CurrentCell = G.Rows(Row).Cells(Col)
        Assert.True(G.BeginEdit(True))
        G.EditingControl.Text = Value
        G.EndEdit()
    End Sub

    ''' <summary>The index of the first grid row whose cell holds the value, -1 when none.</summary>
    Public Function FindRow(ByVal Grid As DataGridView, ByVal ColumnName As String, ByVal Value As String) As Integer
        For i = 0 To Grid.Rows.Count - 1
            If Convert.ToString(Grid.Rows(i).Cells(ColumnName).Value) = Value Then Return i
        Next
        Return -1
    End Function
End Module

''' <summary>Users and the office window as a user of the given rights sees it.</summary>
Public Module Office
    ''' <summary>A new user with the right flags set at the given positions, password "pw" (stored as typed: "PW").</summary>
    Public Function NewUser(ParamArray Flags() As Integer) As String
        Dim Name As String = Db.Unique("u")
        Dim Right As Char() = New String("0"c, 151).ToCharArray()
        For Each F In Flags
            Right(F) = "1"c
        Next
        Db.Rows("insert into u_user (username, userpwd, userfirstname, userright, usertype, status) values (@n, sha2('PW', 256), @n, @r, '', '')", "n", Name, "r", New String(Right))
        Return Name
    End Function

    ''' <summary>Logs a new user with these rights in and gives the office window it opens.</summary>
    Public Function Window(ParamArray Flags() As Integer) As FXMainoffice
        Dim Name As String = NewUser(Flags)
        UI.Run(Sub() SyviLor.My.MyProject.Forms.FXMainoffice = Nothing)
        Dim Texts = Screens.Login(Name, "pw")
        Assert.Empty(Texts)
        Dim Main As FXMainoffice = Nothing
        UI.Run(Sub() Main = SyviLor.My.MyProject.Forms.FXMainoffice)
        Return Main
    End Function

    ''' <summary>The screen of a menu key as the window opens it (an open one's tab is selected again).</summary>
    Public Function Open(Of T As Form)(ByVal Main As FXMainoffice, ByVal Key As String, ByVal Tag As String) As T
        Dim F As T = Nothing
        UI.Run(Sub()
                   Main.CreatedForm(Key, Tag)
                   F = Screens.FormInPage(Main.PVMain.SelectedPage)
               End Sub)
        Return F
    End Function

    ''' <summary>The screen as the office window of a new user with these rights opens it.</summary>
    Public Function Open(Of T As Form)(ByVal Key As String, ByVal Tag As String, ParamArray Flags() As Integer) As T
        Return Open(Of T)(Window(Flags), Key, Tag)
    End Function

    ''' <summary>The tree as "GROUP: SCREEN, SCREEN" lines.</summary>
    Public Function Tree(ByVal Main As FXMainoffice) As String
        Dim Lines As New List(Of String)
        UI.Run(Sub()
                   For Each N As TreeNode In Main.RTV1.Nodes
                       Lines.Add(N.Text & ": " & String.Join(", ", N.Nodes.Cast(Of TreeNode).Select(Function(c) c.Text)))
                   Next
               End Sub)
        Return String.Join(vbLf, Lines)
    End Function
End Module
