''' <summary>
''' Drives the login screen and the administrator's window through the Screens and UI helpers. A
''' valid administrator login opens the admin window on its USER tab, and that window's menu opens
''' the change-password dialog. Wrong or blank credentials each return exactly one message, and the
''' login window stays shown.
''' </summary>
Public Class LoginTests
    <Fact>
    Public Sub AdministratorGetsAdminWindowWithUserTab()
        ' Screens.Login gives back the messages the login raised, so an empty list means the
        ' credentials were accepted.
        Assert.Empty(Screens.Login("admin", "admin"))
        Dim Main As FXMainAdmin = Screens.AdminWindow()
        UI.Run(Sub()
                   Assert.True(Main.Visible)
                   Assert.Equal("admin", MVariable.VUserName)
                   Assert.Equal("USER", Main.PVMain.SelectedPage.Text)
                   Assert.IsType(Of FXUserManage)(Screens.FormInPage(Main.PVMain.SelectedPage))
               End Sub)
    End Sub

    <Fact>
    Public Sub AdministratorsMenuOpensChangePassword()
        Assert.Empty(Screens.Login("admin", "admin"))
        Dim Main As FXMainAdmin = Screens.AdminWindow()
        ' The old password is right and only the repeat differs from the new one, so the mismatch
        ' message is the single answer.
        Assert.Equal({"Password Baru Tidak Sama"}, UI.Answer(Sub() Screens.Dialog(Of FChangePassword)(Sub() Main.MSChangePwd.PerformClick(),
                                                                                                  Sub(F)
                                                                                                      Screens.Type(F.tboldpwd, "admin")
                                                                                                      Screens.Type(F.tbnewpwd, "baru")
                                                                                                      Screens.Type(F.tbconfirmpwd, "lain")
                                                                                                      F.BtnSave.PerformClick()
                                                                                                  End Sub)))
    End Sub

    <Fact>
    Public Sub WrongPasswordAndEmptyFieldsAreRefused()
        Screens.AdminWindow()
        Assert.Equal({"Username / Password Salah"}, Screens.Login("admin", "wrong"))
        ' A username of one space is refused the same way as an empty one.
        Assert.Equal({"Isi UserName"}, Screens.Login(" ", "admin"))
        Assert.Equal({"Isi Password"}, Screens.Login("admin", ""))
        ' The login form is read inside UI.Run, on the thread that owns the controls.
        UI.Run(Sub() Assert.True(SyviLor.My.MyProject.Forms.FLogin.Visible))
    End Sub
End Class
