Namespace My
    ''' <summary>
    ''' The start: the program type from types.txt chooses the API paths before any module reads
    ''' them, the launcher is brought up to date, then the login window opens.
    ''' </summary>
    Partial Friend Class MyApplication
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            MJsonVar.SetProgramType("")
            Dim Launcher As New MUpdateLauncher
            Launcher.launcher()
        End Sub
    End Class
End Namespace
