Imports System.Diagnostics
Imports System.IO

Public Class OfficeWindowTests
    <Fact>
    Public Sub TreeFollowsTheRights()
        ' Office.Tree gives one "group: item" line per menu entry, joined by line feeds. Two
        ' numbers give two lines, in this order.
        Assert.Equal("ORDER: TAMBAH ORDER" & vbLf & "REPORT: Rep. CUSTOMER", Office.Tree(Office.Window(31, 101)))
        Assert.Equal("REPORT: Rep. PERFORMANCE", Office.Tree(Office.Window(108)))
        Assert.Equal("BUDGET PROMOSI: BUDGET PROMOSI", Office.Tree(Office.Window(72)))
    End Sub

    <Fact>
    Public Sub TabOpensOnceClosesAndReopensFresh()
        Dim Main As FXMainoffice = Office.Window(31)
        UI.Run(Sub()
                   Main.CreatedForm("NOrderAdd", "ORDER - TAMBAH")
                   Dim First As Form = Screens.FormInPage(Main.PVMain.SelectedPage)
                   Assert.IsType(Of FOrderAdd)(First)
                   ' Opening the same screen again adds no page, so the count stays at two.
                   Main.CreatedForm("NOrderAdd", "ORDER - TAMBAH")
                   Assert.Equal(2, Main.PVMain.Pages.Count)

                   Main.PVMain.Pages.Remove(Main.PVMain.SelectedPage)
                   ' Removing a page disposes the screen it held, so the next open must build a
                   ' new form.
                   Assert.True(First.IsDisposed)
                   Main.CreatedForm("NOrderAdd", "ORDER - TAMBAH")
                   Dim Second As Form = Screens.FormInPage(Main.PVMain.SelectedPage)
                   Assert.IsType(Of FOrderAdd)(Second)
                   Assert.NotSame(First, Second)

                   ' Closing a tab that is not the selected one closes its own screen.
                   Main.CreatedForm("NOrderEdit", "ORDER - EDIT")
                   Dim Edit As Form = Screens.FormInPage(Main.PVMain.SelectedPage)
                   ' Pages(1) holds Second, because Edit was added after it and is the selected
                   ' page.
                   Main.PVMain.Pages.Remove(Main.PVMain.Pages(1))
                   Assert.True(Second.IsDisposed)
                   Assert.False(Edit.IsDisposed)

                   Main.PVMain.SelectedPage = Main.PVMain.Pages(0)
                   Main.PVMain.Pages.Remove(Main.PVMain.Pages(0))
                   ' After the first page is removed, an INFORMASI page is at the front again,
                   ' beside the edit screen.
                   Assert.Equal("INFORMASI", Main.PVMain.Pages(0).Text)
                   Assert.Equal(2, Main.PVMain.Pages.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ConnectionLabelPingsTheSettingsHost()
        Dim Main As FXMainoffice = Office.Window(31)
        Dim Text As String = ""
        ' Polls the label on the UI thread for up to about ten seconds, 100 tries 100 ms apart,
        ' and stops at the first online reading.
        For i = 1 To 100
            UI.Run(Sub() Text = Main.lbkoneksi.Text)
            If Text = "Internet Online" Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal("Internet Online", Text)
    End Sub

    <Fact>
    Public Sub ChangePasswordChecksTheOldOneAndTheRepeat()
        Office.Window(31)
        ' Change builds a fresh dialog each call and types all three fields. It gives back the
        ' messages raised.
        Dim Change = Function(Old As String, New1 As String, New2 As String) UI.Answer(Sub()
                                                                                           Dim F As New FChangePassword
                                                                                           F.Show()
                                                                                           Screens.Type(F.tboldpwd, Old)
                                                                                           Screens.Type(F.tbnewpwd, New1)
                                                                                           Screens.Type(F.tbconfirmpwd, New2)
                                                                                           F.BtnSave.PerformClick()
                                                                                       End Sub)
        ' pw is the password the test user starts with, so a wrong old password is refused first.
        Assert.Equal({"Password Lama Salah"}, Change("salah", "baru", "baru"))
        Assert.Equal({"Password Baru Tidak Sama"}, Change("pw", "baru", "lain"))
        Assert.Equal({"Password Diubah"}, Change("pw", "baru", "baru"))
        Dim Name As String = MVariable.VUserName
        ' The stored hash is that of the upper-case text BARU, even though baru was typed.
        Assert.Equal(enkripsi.hash("BARU"), Db.Value("select userpwd from u_user where username = @n", "n", Name))
        ' After the change, the old password no longer logs in, while the lower-case new one does.
        Assert.Equal({"Username / Password Salah"}, Screens.Login(Name, "pw"))
        Assert.Empty(Screens.Login(Name, "baru"))
    End Sub

    <Fact>
    Public Sub ProgramTypeScpRecoloursTheWindow()
        Dim TypesFile As String = Path.Combine(Application.StartupPath, "types.txt")
        ' types.txt sits in the program's start folder, and writing SCP there selects that program
        ' type.
        File.WriteAllText(TypesFile, "SCP")
        Try
            ' SetProgramType("") runs after the file is written, so the window opened next shows
            ' the SCP title, the orange bar and the WH JSON path.
            UI.Run(Sub() MJsonVar.SetProgramType(""))
            Dim Main As FXMainoffice = Office.Window(31)
            UI.Run(Sub()
                       Assert.Equal("SCP - WH", Main.RadTitleBar1.Text)
                       Assert.Equal(Color.DarkOrange.ToArgb(), Main.RadTitleBar1.BackColor.ToArgb())
                       Assert.Equal(Db.ApiHost & "/scutopaintwh/release/", MJsonVar.PATHJSONWH)
                   End Sub)
        Finally
            ' Removing the file and setting the type again gives later tests the program type
            ' without SCP.
            File.Delete(TypesFile)
            UI.Run(Sub() MJsonVar.SetProgramType(""))
        End Try
    End Sub

    <Fact>
    Public Sub LauncherDownloadsANewerVersion()
        Dim Dir As String = AppDomain.CurrentDomain.BaseDirectory
        ' The stub server's patch folder, four levels above the test binaries.
        Dim Patch As String = Path.Combine(Dir, "..", "..", "..", "..", "stubs", "ApiServer", "patch")
        ' A local version file and a placeholder launcher for launcher() to replace.
        File.WriteAllText(Path.Combine(Dir, "versionlauncher.txt"), "199901")
        File.WriteAllText(Path.Combine(Dir, "SyviLor Launcher.exe"), "old")
        UI.Run(Sub() Call New MUpdateLauncher().launcher())
        ' After the run, both local files equal the patch copies byte for byte as text.
        Assert.Equal(File.ReadAllText(Path.Combine(Patch, "versionlauncher.txt")), File.ReadAllText(Path.Combine(Dir, "versionlauncher.txt")))
        Assert.Equal(File.ReadAllText(Path.Combine(Patch, "Launcher_Syvilor.exe")), File.ReadAllText(Path.Combine(Dir, "SyviLor Launcher.exe")))
    End Sub

    ''' <summary>The program itself, as a user starts it: log in, LOG OUT, and the login window is back.</summary>
    <Fact>
    Public Sub LogOutBringsTheLoginWindowBack()
        ' A fresh user whose password is pw, typed into the real login window below.
        Dim Name As String = Office.NewUser(31)
        Dim Exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SyviLor.exe")
        ' Windows with these titles that exist before the start are remembered, so WaitWindow
        ' ignores them and finds only the new program's windows.
        Before = New HashSet(Of String)(Windows("SYVILOR - WH").Concat(Windows("SYVILOR - LOGIN")))
        ' The pids of copies already running, so only the ones this test starts are counted and
        ' killed.
        Dim Running As String() = Pids(Exe)
        Dim P As Process = Process.Start(New ProcessStartInfo("mono", """" & Exe & """") With {.UseShellExecute = False})
        Try
            ' Each xdotool step waits for the window or focus first, and typing has a delay so the
            ' form gets every key.
            Dim Login As String = WaitWindow("SYVILOR - LOGIN")
            Xdo("windowfocus --sync " & Login)
            Xdo("type --delay 20 " & Name)
            Xdo("key Tab")
            Xdo("type --delay 20 pw")
            Xdo("key Return")
            Dim Main As String = WaitWindow("SYVILOR - WH")
            ' LOG OUT is the last item of the menu anchored at the top right of the window. A window
            ' that is still laying itself out after maximising misses the click, so it is tried again.
            For i = 1 To 5
                Dim Geometry As String = Xdo("getwindowgeometry --shell " & Main)
                ' The WIDTH line of the shell-style output is parsed. For WIDTH=1280, the click
                ' lands at x 1140, y 50 inside the window.
                Dim Width As Integer = CInt(Geometry.Split({vbLf}, StringSplitOptions.None).First(Function(l) l.StartsWith("WIDTH=")).Substring(6))
                Xdo("mousemove --window " & Main & " " & (Width - 140) & " 50 click 1")
                ' LOG OUT ends the process, so an exit within four seconds means the click was
                ' taken.
                If P.WaitForExit(4000) Then Exit For
            Next
            Assert.True(P.HasExited)
            WaitWindow("SYVILOR - LOGIN")
            ' The login window is back in the program that LOG OUT started anew.
            Assert.NotEmpty(Pids(Exe).Except(Running))
        Finally
            ' Only the programs this test started, by pid: the first and the one LOG OUT restarted.
            If Not P.HasExited Then P.Kill()
            For Each Id In Pids(Exe).Except(Running)
                Process.Start("kill", Id).WaitForExit()
            Next
        End Try
    End Sub

    ''' <summary>
    ''' A shown window of that title, so it takes keys, that was not there before the program
    ''' started (the tests' own windows were). A new process may reuse the window ids of one that
    ''' has ended.
    ''' </summary>
    Private Function WaitWindow(ByVal Title As String) As String
        ' Waits up to about twenty seconds, 100 tries 200 ms apart, then throws with the title.
        For i = 1 To 100
            ' Before must be filled before this is called, because windows already in it are
            ' skipped.
            Dim Id As String = Windows(Title).FirstOrDefault(Function(w) Not Before.Contains(w))
            If Id IsNot Nothing Then Return Id
            Threading.Thread.Sleep(200)
        Next
        Throw New TimeoutException(Title)
    End Function

    ''' <summary>
    ''' Set by LogOutBringsTheLoginWindowBack before it starts the program; WaitWindow reads it.
    ''' </summary>
    Private Before As HashSet(Of String)

    Private Function Windows(ByVal Title As String) As String()
        ' The $ anchors xdotool's name pattern, so only titles ending in the text match.
        Return Xdo("search --onlyvisible --name """ & Title & "$""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>The processes running the program (pgrep).</summary>
    Private Function Pids(ByVal Exe As String) As String()
        ' pgrep -f matches the whole command line, so a program started through mono is found by
        ' the exe path.
        Return Output("pgrep", "-f """ & Exe & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Private Function Xdo(ByVal Args As String) As String
        Return Output("xdotool", Args)
    End Function

    ''' <summary>What the tool prints to standard output.</summary>
    Private Function Output(ByVal Tool As String, ByVal Args As String) As String
        ' Standard output is redirected, with no shell, so the text can be read back.
        Dim P As Process = Process.Start(New ProcessStartInfo(Tool, Args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The output is read to its end before waiting, so a full pipe cannot block the tool from
        ' exiting.
        Dim Text As String = P.StandardOutput.ReadToEnd()
        P.WaitForExit()
        Return Text
    End Function
End Class
