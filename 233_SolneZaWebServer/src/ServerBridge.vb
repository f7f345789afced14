''' <summary>
''' Lives in the Server's application domain. The IAppHost in the ASP.NET application domain holds
''' a proxy to it and raises the Server's events through it. Event arguments cross the domains by
''' value, so the functions hand the handled instance back.
''' </summary>
Friend NotInheritable Class ServerBridge
    Inherits MarshalByRefObject

    Private _server As ServerBase

    Sub New(ByVal server As ServerBase)
        _server = server
    End Sub

    Public ReadOnly Property BasicAuthenticationPages() As String()
        Get
            Return _server.BasicAuthenticationPages
        End Get
    End Property

    Public Function HandleAuthenticate(ByVal args As AuthenticateEventArgs) As AuthenticateEventArgs
        _server.HandleAuthenticate(args)
        Return args
    End Function

    Public Sub HandleError(ByVal args As ServerErrorEventArgs)
        _server.HandleError(args)
    End Sub

    Public Function HandleMessage(ByVal args As MessageEventArgs) As MessageEventArgs
        _server.HandleMessage(args)
        Return args
    End Function

    ''' <summary>
    ''' The proxy must not expire while the Server runs.
    ''' </summary>
    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function
End Class
