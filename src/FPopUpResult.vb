''' <summary>
''' Shows a popup whose colour and message SetForm sets, closing on its button or, once the timer
''' starts at load, by itself.
''' </summary>
Public Class FPopUpResult
    Dim Tick As Integer

    Private Sub FPopUpResult_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Start()
    End Sub


    Public Sub SetForm(VColor As System.Drawing.Color, VText As String)
        Me.BackColor = VColor
        lbinfo.Text = VText


    End Sub


    Private Sub BtnYes_Click(sender As Object, e As EventArgs) Handles BtnYes.Click
        Me.Close()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Tick starts at 0, so the first tick only counts and the second closes the form, about
        ' two timer intervals after load.
        If Tick = 1 Then
            Me.Close()

        End If
        Tick = Tick + 1
    End Sub
End Class
