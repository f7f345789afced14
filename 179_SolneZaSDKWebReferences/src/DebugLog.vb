''' <summary>
''' Logging hook whose calls are dropped unless DEBUG is defined.
''' </summary>
Friend NotInheritable Class DebugLog

    <Conditional("DEBUG")>
    Public Shared Sub Write(message As String)
    End Sub
End Class
