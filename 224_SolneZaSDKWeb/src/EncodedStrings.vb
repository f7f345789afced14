' Stand-in for the hidden-string class EncodedStrings of SolneZa.SDK.Web: the texts are not in the
' source, so Decode returns the id it is given as invariant text and nothing else.
Namespace Global

    Friend NotInheritable Class EncodedStrings

        Friend Shared Function Decode(ByVal id As Integer) As String
            Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End Function

    End Class

End Namespace
