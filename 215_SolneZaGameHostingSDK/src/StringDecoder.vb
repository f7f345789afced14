' Stand-in for the hidden-string class StringDecoder of SolneZa.GameHosting.SDK: the texts are not
' in the source, so Decode returns the id it is given as invariant text and nothing else.
Friend NotInheritable Class StringDecoder

    Friend Shared Function Decode(ByVal id As Integer) As String
        Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
