Imports System.Globalization

''' <summary>
''' Stand-in for the obfuscator's string table of this assembly (called as StringLookup.GetString):
''' the table is not in the source, so each lookup returns its id as invariant text. Nothing is
''' decoded.
''' </summary>
Friend NotInheritable Class StringLookup

    Friend Shared Function GetString(id As Integer) As String
        Return id.ToString(CultureInfo.InvariantCulture)
    End Function

End Class
