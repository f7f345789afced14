''' <summary>Escapes text for use inside a quoted MySQL string literal.</summary>
Public NotInheritable Class MySqlEscape

    Private Sub New()
    End Sub

    ''' <summary>Backslash-escapes NUL, quotes, backslash, backspace, tab, newline, return and Ctrl-Z. Quotes are not added.</summary>
    Public Shared Function Escape(value As String) As String
        If value Is Nothing Then Return Nothing
        Dim escaped As New StringBuilder(value.Length + 8)
        For Each c As Char In value
            Select Case c
                Case ChrW(0) : escaped.Append("\0")
                Case "'"c : escaped.Append("\'")
                Case """"c : escaped.Append("\""")
                Case "\"c : escaped.Append("\\")
                Case ChrW(8) : escaped.Append("\b")
                Case ChrW(9) : escaped.Append("\t")
                Case ChrW(10) : escaped.Append("\n")
                Case ChrW(13) : escaped.Append("\r")
                Case ChrW(26) : escaped.Append("\Z")
                Case Else : escaped.Append(c)
            End Select
        Next
        Return escaped.ToString()
    End Function

End Class
