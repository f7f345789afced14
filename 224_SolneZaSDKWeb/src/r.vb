' Stand-in for the hidden-string class r of SolneZa.SDK.Web: the texts are not in the source, so
' r.a returns the id it is given as invariant text and nothing else.
Friend NotInheritable Class r

    Friend Shared Function a(ByVal id As Integer) As String
        Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
