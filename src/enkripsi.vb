Imports System.Security.Cryptography
Imports System.Text

''' <summary>The one-way hash that u_user.userpwd stores: SHA-256 of the text, as lowercase hex.</summary>
Public Class enkripsi
    Public Shared Function hash(ByVal VText As String) As String
        Using SHA As SHA256 = SHA256.Create()
            Dim Bytes As Byte() = SHA.ComputeHash(Encoding.UTF8.GetBytes(VText))
            Dim SB As New StringBuilder
            For Each B As Byte In Bytes
                SB.Append(B.ToString("x2"))
            Next
            Return SB.ToString()
        End Using
    End Function
End Class
