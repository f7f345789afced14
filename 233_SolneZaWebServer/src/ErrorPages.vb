''' <summary>
''' The bodies that ListenerWorkerRequest sends with the statuses it sets itself.
''' </summary>
Friend NotInheritable Class ErrorPages

    Private Sub New()
    End Sub

    Public Shared Function GetForbiddenPage() As String
        Return "<html><head><title>403 Forbidden</title></head><body><h1>403 Forbidden</h1></body></html>"
    End Function

    Public Shared Function GetNotFoundPage() As String
        Return "<html><head><title>404 Not Found</title></head><body><h1>404 Not Found</h1></body></html>"
    End Function
End Class
