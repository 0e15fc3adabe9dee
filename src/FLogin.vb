''' <summary>
''' The login window: the user is looked up in u_user by username, the hash of the password and
''' status ''. An administrator (right 0) gets FXMainAdmin, every other user FXMainoffice.
''' </summary>
Public Class FLogin

    Private Sub FLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tbusername.Focus()
    End Sub

    Private Sub BtnLogin_Click(sender As Object, e As EventArgs) Handles BtnLogin.Click
        ' The blank checks trim spaces only.
        If tbusername.Text.Trim(" "c) = "" Then
            MCommon.SMessage("Isi UserName")
            tbusername.Focus()
            Exit Sub
        End If
        If tbpassword.Text.Trim(" "c) = "" Then
            MCommon.SMessage("Isi Password")
            tbpassword.Focus()
            Exit Sub
        End If

        Dim dt As New DataTable
        ' The password is hashed the same way as in FChangePassword, so a changed password is
        ' found at the next login.
        Dim VHash As String = enkripsi.hash(MCommon.MQ(tbpassword.Text))
        ' Only active users match, and the login goes ahead only when exactly one row comes back.
        MConnJSON.JsonSpecialPrm("select username, userfirstname, userright, usertype from u_user where username = @username and userpwd = @userpwd and status = ''", dt, "username", MCommon.MQ(tbusername.Text), "userpwd", VHash)
        If dt.Rows.Count <> 1 Then
            MCommon.SMessage("Username / Password Salah")
            ' The password box is emptied on failure here and again on success.
            tbpassword.Text = ""
            tbpassword.Focus()
            Exit Sub
        End If

        MVariable.VUserName = dt.Rows(0)("username").ToString
        MVariable.VFirstName = dt.Rows(0)("userfirstname").ToString
        MVariable.VRight = dt.Rows(0)("userright").ToString
        ' VPwd keeps the hash rather than the typed password; FChangePassword checks the old
        ' password against it.
        MVariable.VPwd = VHash
        MVariable.VarUserCustType = dt.Rows(0)("usertype").ToString
        tbpassword.Text = ""

        ' The login form is hidden, not closed, before the main window opens.
        Me.Hide()
        ' A right that starts with "1" opens FXMainAdmin; any other right, empty included, opens
        ' FXMainoffice.
        If MVariable.VRight.StartsWith("1") Then
            FXMainAdmin.Show()
        Else
            FXMainoffice.Show()
        End If
    End Sub

    Private Sub tbpassword_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbpassword.KeyPress
        If e.KeyChar = Chr(13) Then
            BtnLogin.PerformClick()
        End If
    End Sub

    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Application.Exit()
    End Sub
End Class
