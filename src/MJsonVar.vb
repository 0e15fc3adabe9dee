''' <summary>
''' Holds the base URLs of the POS, WH and HRD services and the current program type, and picks them
''' at startup. SetProgramType with "" reads the first line of types.txt beside the executable and
''' chooses one set of URLs per type. Sandbox names are passed to SetProgramType_switchtosandbox. A
''' missing file or an unknown type gets the "SCO" set, and an empty or missing first line keeps the
''' initial values. Types without POS or HRD set those paths to "". SetApiHost runs last, so it can
''' replace the host of whichever set was chosen.
''' </summary>
Module MJsonVar
    Public VarProgramType As String
    Public PATHJSONPOS As String = "https://host-one.example/zalvivia/fakeapiv2/"
    Public PATHJSONWH As String = "https://host-two.example/syvilor/sandbox/"
    Public PATHJSONHRD As String = "https://host-one.example/scutohrd/sandbox/"


    Public Sub SetProgramType(ByVal currsett As String)

        If currsett = "" Then
            Dim VttPath As String = Application.StartupPath & "/types.txt"
            If Not My.Computer.FileSystem.FileExists(VttPath) Then
                ' Jumps into the "SCO" branch, so a missing types.txt behaves exactly like "SCO".
                GoTo SetProgramTypes

            End If
            Dim fs As IO.StreamReader
            fs = New IO.StreamReader(VttPath, False)
            Dim varProgType As String = fs.ReadLine
            fs.Close()

            Select Case varProgType
                ' ReadLine returns Nothing on an empty file, and that also matches "" here. Both
                ' cases keep the values the fields already hold.
                Case ""

                Case "SCO"
SetProgramTypes:

                    PATHJSONHRD = "https://host-one.example/scutohrd/release/"
                    PATHJSONPOS = "https://host-one.example/zalvivia/betaapiv2/"

                    PATHJSONWH = "https://host-three.example/syvilor/release/"
                    VarProgramType = "SCO"

                Case "SCP"
                    PATHJSONWH = "https://host-four.example/scutopaintwh/release/"
                    PATHJSONHRD = ""
                    PATHJSONPOS = ""
                    VarProgramType = "SCP"

                Case "SMI"
                    PATHJSONWH = "https://host-five.example/smiwh/release/"
                    PATHJSONHRD = ""
                    PATHJSONPOS = ""
                    VarProgramType = "SMI"


                Case "SCPSANDBOX", "SCOSANDBOX", "SMISANDBOX"
                    ' VarProgramType is set without the SANDBOX suffix, so code that reads it
                    ' cannot tell a sandbox setup from a release one.
                    SetProgramType_switchtosandbox(varProgType)

                Case Else
                    GoTo SetProgramTypes

            End Select

        ElseIf CBool(currsett) Then

        End If
        SetApiHost()

    End Sub

    ''' <summary>
    ''' When the ApiHost setting is set, it replaces the scheme and host of every API path; the
    ''' paths themselves stay. An empty path stays empty.
    ''' </summary>
    Public Sub SetApiHost()
        ' Each path keeps only its AbsolutePath, so a path ending in "/x/y/" becomes ApiHost &
        ' "/x/y/". An ApiHost that ends in "/" therefore produces "//".
        Dim VHost As String = My.Settings.ApiHost
        If VHost = "" Then Exit Sub
        If PATHJSONWH <> "" Then PATHJSONWH = VHost & New Uri(PATHJSONWH).AbsolutePath
        If PATHJSONPOS <> "" Then PATHJSONPOS = VHost & New Uri(PATHJSONPOS).AbsolutePath
        If PATHJSONHRD <> "" Then PATHJSONHRD = VHost & New Uri(PATHJSONHRD).AbsolutePath
    End Sub

    Public Sub SetProgramType_switchtosandbox(ByVal currsett As String)
        If currsett = "SMISANDBOX" Then
            PATHJSONWH = "https://host-five.example/smiwh/sandbox/"
            PATHJSONHRD = ""
            PATHJSONPOS = ""
            VarProgramType = "SMI"
        ElseIf currsett = "SCOSANDBOX" Then
            PATHJSONHRD = "https://host-one.example/scutohrd/sandbox/"
            PATHJSONPOS = "https://host-one.example/zalvivia/fakapiv2/"
            PATHJSONWH = "https://host-three.example/syvilor/sandbox/"
            VarProgramType = "SCO"
        ElseIf currsett = "SCPSANDBOX" Then
            PATHJSONWH = "https://host-four.example/scutopaintwh/sandbox/"
            PATHJSONHRD = ""
            PATHJSONPOS = ""
            VarProgramType = "SCP"
        Else
            ' Any other value shows a message and closes the application.
            SMessage("Contact IT" & vbNewLine & "Unset Program")
            Application.Exit()
        End If

    End Sub
End Module
