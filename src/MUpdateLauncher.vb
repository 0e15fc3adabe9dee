Imports System.Data.SqlClient
Imports System.IO
Imports System.Math
Imports System.Net
Public Class MUpdateLauncher
    ''' <summary>
    ''' Compares the local launcher's version text and file size with the server's. If either
    ''' differs, it stops any running launcher and downloads a new executable and version file. If
    ''' the host does not answer a ping, it returns without doing anything.
    ''' </summary>
    Public Sub launcher()

        Dim namehost As String = New Uri(My.Settings.LauncherHost).Host
        Dim MyURL As String = My.Settings.LauncherHost & "/syvilor/patch/"
        Dim MyURLSource As String = My.Settings.LauncherHost & "/syvilor/patch/"

        Dim UpdaterFile As String = "Launcher_Syvilor.exe"
        Dim UpdaterFileName As String = "SyviLor Launcher.exe"
        Dim VersionFileLauncher As String = "versionlauncher.txt"
        Dim wClient As New WebClient

        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12


        Try
            If My.Computer.Network.Ping(namehost) Then
            Else
                Return
            End If
        Catch ex As Exception
            MsgBox(Err.Description)
            Return
        End Try

        Dim LauncherFile As String = AppDomain.CurrentDomain.BaseDirectory & "/" & UpdaterFileName
        Dim VersionLauncherFile As String = AppDomain.CurrentDomain.BaseDirectory & "/" & VersionFileLauncher
        ' A fixed starting value is written on first run so that ReadAllText below has a file to
        ' read.
        If Not File.Exists(VersionLauncherFile) Then
            Dim objWriter As New System.IO.StreamWriter(VersionLauncherFile)
            objWriter.Write("200101")
            objWriter.Close()
        End If

        Dim PathVersionLauncher As String = MyURL & UpdaterFile
        Dim PathVersionLauncherSource As String = MyURLSource & VersionFileLauncher
        wClient.CachePolicy = New Cache.RequestCachePolicy(Cache.RequestCacheLevel.NoCacheNoStore)

        Dim LVersionSource As String = ""
        Dim LVersionOLD As String = ""

        Dim strFileSizeSource As String = "0"
        Dim strFileSizeOLD As String = "0"


        Try
            LVersionOLD = File.ReadAllText(VersionLauncherFile)
            Dim fInfoOLD As New FileInfo(LauncherFile)
            strFileSizeOLD = fInfoOLD.Length
        Catch ex As Exception
            ' "." and ".." are two different values that never equal a number. A failed local read
            ' or a failed server check therefore always counts as a difference and triggers a
            ' download.
            strFileSizeOLD = "."
        End Try

        Try
            Dim objRandom As New Random
            ' The random query string makes every request URL unique, so cached copies are not
            ' reused.
            LVersionSource = wClient.DownloadString(PathVersionLauncherSource & "?" & objRandom.Next.ToString())

            ' The response is opened only to read its Content-Length header. Sizes are compared as
            ' text.
            wClient.OpenRead(PathVersionLauncher)
            strFileSizeSource = Convert.ToInt64(wClient.ResponseHeaders("Content-Length"))
        Catch ex As Exception
            strFileSizeSource = ".."
        End Try

        Try
            ' The version texts must match exactly, including any trailing line break.
            If Not LVersionSource = LVersionOLD Or Not strFileSizeSource = strFileSizeOLD Then
                ' A running launcher holds its executable open, so it is killed before the file is
                ' overwritten.
                For Each clsProcess As Process In Process.GetProcessesByName(Path.GetFileNameWithoutExtension(UpdaterFileName))
                    clsProcess.Kill()
                Next
                Dim objRandom As New Random
                ' The executable is replaced before the version file. If the second download
                ' fails, the old version file still differs from the server's, so the next run
                ' tries the update again.
                wClient.DownloadFile(MyURLSource & UpdaterFile & "?" & objRandom.Next.ToString(), AppDomain.CurrentDomain.BaseDirectory & "/" & UpdaterFileName)

                wClient.DownloadFile(MyURLSource & VersionFileLauncher & "?" & objRandom.Next.ToString(), AppDomain.CurrentDomain.BaseDirectory & "/" & VersionFileLauncher)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        wClient.Dispose()
    End Sub
End Class
