' Stand-in for the hidden-string class n of SolneZa.SDK.Web.MVC: the texts are not in the source,
' so n.a returns the id it is given as invariant text and nothing else.
Friend NotInheritable Class n

    Friend Shared Function a(ByVal id As Integer) As String
        Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
