''' <summary>
''' Logs exceptions that nothing caught in the current application domain (registered by the web
''' application's start and by each module domain).
''' </summary>
Public NotInheritable Class UnhandledExceptionManager

    Private Shared _registered As Boolean

    Public Shared Sub Register()
        If _registered Then Return
        _registered = True
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf OnUnhandledException
    End Sub

    Private Shared Sub OnUnhandledException(sender As Object, e As UnhandledExceptionEventArgs)
        Dim ex = TryCast(e.ExceptionObject, Exception)
        If ex IsNot Nothing Then
            LogManager.WriteError(ex)
        End If
    End Sub

End Class
