Namespace My
    ''' <summary>
    ''' The start: the program type from types.txt chooses the API paths before any module reads
    ''' them; then the login window opens.
    ''' </summary>
    Partial Friend Class MyApplication
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            MJsonVar.SetProgramType("")
        End Sub
    End Class
End Namespace
