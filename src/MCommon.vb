Imports System.Globalization

''' <summary>
''' The shared boxes and helpers the screens call: messages and confirmations through
''' FConfirmation, results through FPopUpResult, number formatting for the grids and text boxes,
''' key filters for number fields, the escape of values in query text and the database's clock.
''' </summary>
Module MCommon
    ''' <summary>Shows VText with a single OK button and waits until it is closed.</summary>
    Public Sub SMessage(ByVal VText As String)
        Dim FM As New FConfirmation
        FM.lbconf.Text = VText
        FM.BtnNo.Visible = False
        FM.BtnYes.Text = "OK"
        FM.ShowDialog()
    End Sub

    ''' <summary>Asks VText; ResConf is "1" for YES and "2" for NO when the box closes.</summary>
    Public Sub SDialog(ByVal VText As String)
        Dim FC As New FConfirmation
        FC.lbconf.Text = VText
        FC.ShowDialog()
    End Sub

    Public Sub ShowPopUpResult(ByVal VColor As Color, ByVal VText As String)
        Dim FP As New FPopUpResult
        FP.SetForm(VColor, VText)
        FP.ShowDialog()
    End Sub

    Public Function ShowError(ByVal VError As String) As String
        Return "Terjadi Kesalahan" & vbCrLf & VError
    End Function

    ''' <summary>A number as display text with thousands separators, for example 10000 as "10,000".</summary>
    Public Function FNin(ByVal VValue As Object, ByVal VDecimal As Integer) As String
        Return Val(ES(VValue).Replace(",", "")).ToString("N" & VDecimal, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Display text written by FNin back as a plain number, for example "10,000" as "10000".</summary>
    Public Function FNout(ByVal VValue As Object, ByVal VDecimal As Integer) As String
        Return Math.Round(Val(ES(VValue).Replace(",", "")), VDecimal).ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Lets only digits and editing keys into a number field.</summary>
    Public Sub LockNumber(ByVal e As KeyPressEventArgs)
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>As LockNumber, and lets the decimal point in.</summary>
    Public Sub LockNumberDecimal(ByVal e As KeyPressEventArgs)
        If e.KeyChar <> "."c Then LockNumber(e)
    End Sub

    ''' <summary>The database's clock as yyyy-MM-dd HH:mm:ss.</summary>
    Public Function GetNow() As String
        Return MConnJSON.JsonSpecialScalar("select date_format(now(), '%Y-%m-%d %H:%i:%s')")
    End Function

    ''' <summary>A typed value made ready for a query: the surrounding spaces removed.</summary>
    Public Function MQ(ByVal VText As String) As String
        Return ES(VText).Trim()
    End Function

    ''' <summary>
    ''' A value for a single-quoted literal in the query text: backslashes and single quotes doubled,
    ''' so O'Neil\A becomes O''Neil\\A; Nothing becomes an empty string.
    ''' </summary>
    Public Function SqlText(ByVal VText As String) As String
        Return ES(VText).Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>Nothing and DBNull as an empty string, any other value as its text.</summary>
    Public Function ES(ByVal VValue As Object) As String
        If VValue Is Nothing OrElse IsDBNull(VValue) Then Return ""
        Return VValue.ToString()
    End Function
End Module
