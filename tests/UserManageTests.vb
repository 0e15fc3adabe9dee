''' <summary>
''' Drives the user-management screen of the administrator's main window on the UI thread, then
''' checks the result in the database through Db and by logging in. UserScreen opens the screen, or
''' selects its tab again, and returns the form inside it. AddUser fills a new user with two rights
''' and clicks Add, collecting the text of every box shown. Both tests use Db.Unique names, so
''' earlier runs' rows stay out of their checks.
''' </summary>
Public Class UserManageTests
    Private Function UserScreen() As FXUserManage
        Dim Main As FXMainAdmin = Screens.AdminWindow()
        Dim F As FXUserManage = Nothing
        UI.Run(Sub()
                   Main.CreatedForm("NUser", "USER")
                   F = Screens.FormInPage(Main.PVMain.SelectedPage)
               End Sub)
        Return F
    End Function

    ''' <summary>
    ''' The password goes through Screens.Type, so the box's casing turns "k1" into "K1". The first
    ''' name's quote and backslash test that these characters are stored as written.
    ''' </summary>
    Private Sub AddUser(ByVal F As FXUserManage, ByVal Name As String, ByVal Texts As List(Of String))
        Texts.AddRange(UI.Answer(Sub()
                                     F.ClearData()
                                     Screens.Type(F.tbnama, Name)
                                     Screens.Type(F.tbpwd, "k1")
                                     F.tbfirstname.Text = "Kasir O'Neil \"
                                     F.cborderadd.Checked = True
                                     F.cbrepcustomer.Checked = True
                                     F.BtnAdd.PerformClick()
                                 End Sub))
    End Sub

    <Fact>
    Public Sub AddSelectResetAndDeleteUser()
        Dim F As FXUserManage = UserScreen()
        Dim Name As String = Db.Unique("KASIR")
        Dim Texts As New List(Of String)
        AddUser(F, Name, Texts)
        Assert.Empty(Texts)

        Dim Row As DataTable = Db.Rows("select userpwd, userright, userfirstname from u_user where username = @n and status = ''", "n", Name)
        Assert.Equal(1, Row.Rows.Count)
        ' The boxes upper-case what is typed, the login's password box too.
        Assert.Equal(enkripsi.hash("K1"), Row.Rows(0)("userpwd"))
        Assert.Equal("Kasir O'Neil \", Row.Rows(0)("userfirstname"))
        ' The stored name is upper-case, yet a lower-cased name still logs in.
        Assert.Empty(Screens.Login(Name.ToLower(), "k1"))
        Dim Right As String = Row.Rows(0)("userright")
        Assert.Equal(151, Right.Length)
        ' Rights are one character per position: cborderadd sets index 31 and cbrepcustomer sets
        ' index 101, so 31 + 1 + 69 + 1 + 49 = 151 characters.
        Assert.Equal(New String("0"c, 31) & "1" & New String("0"c, 69) & "1" & New String("0"c, 49), Right)

        UI.Run(Sub()
                   F.tbsearch.Text = Name
                   F.btnSearch.PerformClick()
                   Dim i As Integer = Screens.FindRow(F.DGV1, "nama", Name)
                   Assert.Equal(0, i)
                   ' Selecting the row loads the user's rights back into the check boxes.
                   Screens.ClickCell(F.DGV1, i, "ColSel")
                   Dim Ticked = F.Controls.OfType(Of GroupBox).SelectMany(Function(g) g.Controls.OfType(Of CheckBox)).Where(Function(c) c.Checked).Select(Function(c) c.Name).OrderBy(Function(n) n)
                   Assert.Equal({"cborderadd", "cbrepcustomer"}, Ticked)
               End Sub)

        Assert.Equal({"Reset Pwd?" & vbCrLf & "Password baru = username"}, UI.Answer(Sub() F.BtnResetPWD.PerformClick(), "YES"))
        Assert.Equal(enkripsi.hash(Name), Db.Value("select userpwd from u_user where username = @n and status = ''", "n", Name))
        ' The password box upper-cases the typed lower-case name, which matches hash(Name).
        Assert.Empty(Screens.Login(Name.ToLower(), Name.ToLower()))

        Assert.Equal({"Hapus User?"}, UI.Answer(Sub() Screens.ClickCell(F.DGV1, Screens.FindRow(F.DGV1, "nama", Name), "ColDel"), "YES"))
        ' Delete sets status to "D" and keeps the row, so this query has no status filter.
        Assert.Equal("D", Db.Value("select status from u_user where username = @n", "n", Name))
        UI.Run(Sub() Assert.Equal(-1, Screens.FindRow(F.DGV1, "nama", Name)))
    End Sub

    <Fact>
    Public Sub DuplicateUserIsRefusedAndRightsCanBeEdited()
        Dim F As FXUserManage = UserScreen()
        Dim Name As String = Db.Unique("DUP") & "\"
        Dim Texts As New List(Of String)
        AddUser(F, Name, Texts)
        AddUser(F, Name, Texts)
        ' Only the second add opens a box; the first adds the user.
        Assert.Equal({"user SUDAH TERDAFTAR"}, Texts)
        Assert.Equal("1", Db.Value("select count(*) from u_user where username = @n and status = ''", "n", Name))

        Assert.Empty(UI.Answer(Sub()
                                   ' The search text leaves out the name's trailing backslash.
                                   F.tbsearch.Text = Name.TrimEnd("\"c)
                                   F.btnSearch.PerformClick()
                                   Screens.ClickCell(F.DGV1, 0, "ColSel")
                                   F.cborderadd.Checked = False
                                   F.cbstockin.Checked = True
                                   F.cbcusttype.Text = "TOKO'S \"
                                   F.BtnEdit.PerformClick()
                               End Sub))
        Dim Right As String = Db.Value("select userright from u_user where username = @n and status = ''", "n", Name)
        ' Unticking cborderadd clears index 31. Ticking cbstockin sets index 62, and index 101
        ' from cbrepcustomer is kept.
        Assert.Equal("0", Right(31))
        Assert.Equal("1", Right(62))
        Assert.Equal("1", Right(101))
        Assert.Equal("TOKO'S \", Db.Value("select usertype from u_user where username = @n and status = ''", "n", Name))
    End Sub
End Class
