Imports System.Globalization

''' <summary>
''' Stand-in for the hidden-string lookup the generated proxies call. The strings are not in the
''' source: the id comes back as invariant text and nothing else.
''' </summary>
Friend NotInheritable Class Mc

    Public Shared Function a(id As Integer) As String
        Return id.ToString(CultureInfo.InvariantCulture)
    End Function
End Class
