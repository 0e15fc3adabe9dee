''' <summary>
''' Shows a yes/no prompt and puts the answer in the shared MVariable.ResConf: "1" for yes, "2" for
''' no, empty while open, and "-" once the form loses focus.
''' </summary>
Public Class FConfirmation


    ''' <summary>
    ''' "2" means no.
    ''' </summary>
    Private Sub BtnNo_Click(sender As Object, e As EventArgs) Handles BtnNo.Click
        MVariable.ResConf = "2"
        Me.Close()
    End Sub

    Private Sub BtnYes_Click(sender As Object, e As EventArgs) Handles BtnYes.Click
        MVariable.ResConf = "1"
        Me.Close()
    End Sub


    Private Sub FConfirmation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset on each load so a value from an earlier prompt is not read as this prompt's
        ' answer.
        MVariable.ResConf = ""
        BtnYes.Focus()
    End Sub

    Private Sub FConfirmation_LostFocus(sender As Object, e As EventArgs) Handles MyBase.LostFocus
        MVariable.ResConf = "-"
    End Sub

End Class
