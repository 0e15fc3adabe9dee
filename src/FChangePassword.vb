''' <summary>
''' Change password: the user's current password, the new one twice. The new hash is stored in
''' u_user and becomes VPwd.
''' </summary>
Public Class FChangePassword

    ''' <summary>
    ''' Clearing all three boxes on load means no password typed earlier in the session is still
    ''' shown when the form opens again.
    ''' </summary>
    Private Sub FChangePassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tboldpwd.Text = ""
        tbnewpwd.Text = ""
        tbconfirmpwd.Text = ""
        tboldpwd.Focus()
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' Checks run in order (new password present, old password right, confirmation equal) and
        ' each failure returns before anything is written.
        If MCommon.MQ(tbnewpwd.Text) = "" Then
            MCommon.SMessage("Isi Password Baru")
            Exit Sub
        End If
        ' The old password is hashed the same way FLogin hashed it at login, so it is compared
        ' with the hash kept in VPwd since then.
        If enkripsi.hash(MCommon.MQ(tboldpwd.Text)) <> MVariable.VPwd Then
            MCommon.SMessage("Password Lama Salah")
            Exit Sub
        End If
        ' The confirmation is compared on the raw text, before MQ, so any difference between the
        ' two boxes is refused.
        If tbnewpwd.Text <> tbconfirmpwd.Text Then
            MCommon.SMessage("Password Baru Tidak Sama")
            Exit Sub
        End If

        Dim VHash As String = enkripsi.hash(MCommon.MQ(tbnewpwd.Text))
        Dim dt As New DataTable
        MConnJSON.JsonSpecialPrm("update u_user set userpwd = @userpwd, lastmoddate = now(), lastmodname = @username where username = @username and status = ''", dt, "userpwd", VHash, "username", MVariable.VUserName)
        ' VPwd takes the new hash so a second change in the same session checks against the new
        ' password.
        MVariable.VPwd = VHash
        MCommon.ShowPopUpResult(Color.Green, "Password Diubah")
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
End Class
