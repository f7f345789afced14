' Provides a WebClient that overrides request creation so that every request it makes has a
' 20-second timeout.
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.VirtualFileSystem

Friend NotInheritable Class WebClientTimeout
    Inherits System.Net.WebClient

    Protected Overrides Function GetWebRequest(uri As System.Uri) As System.Net.WebRequest
        Dim result As System.Net.WebRequest = MyBase.GetWebRequest(uri)
        result.Timeout = 20000

        Return result
    End Function
End Class
