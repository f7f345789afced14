Imports System.Text

Namespace Misc
    Public NotInheritable Class MD5
        ''' <summary>
        ''' The MD5 hash of the text's UTF-8 bytes as lowercase hex.
        ''' </summary>
        Public Shared Function GetMD5HashString(text As String) As String
            Using hasher As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
                Dim hash As Byte() = hasher.ComputeHash(Encoding.UTF8.GetBytes(text))
                Dim result As New StringBuilder(hash.Length * 2)
                For Each b As Byte In hash
                    result.Append(b.ToString("x2"))
                Next
                Return result.ToString()
            End Using
        End Function
    End Class
End Namespace
