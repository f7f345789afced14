Imports System.Collections.Specialized
Imports System.Net
Imports System.Security.Principal
Imports System.Text
Imports System.Threading
Imports System.Web
Imports System.Web.Hosting

''' <summary>
''' The object that Server creates inside the ASP.NET application domain through
''' ApplicationManager.CreateObject, so it must stay a creatable class. It runs the HttpListener on
''' the Server's prefixes and hands each request to ASP.NET as a ListenerWorkerRequest. Events go
''' back to the Server through its ServerBridge.
''' </summary>
Friend NotInheritable Class IAppHost
    Inherits MarshalByRefObject
    Implements IRegisteredObject

    Private _listener As HttpListener
    Private _prefixes As New List(Of String)
    Private _requireAuthentication As Boolean
    Private _realm As String
    Private _defaultDocuments As String()
    Private _restrictedDirs As String()
    Private _bridge As ServerBridge
    Private _basicPages As String()
    Private _identity As WindowsIdentity
    Private _lastException As Exception

    ''' <summary>
    ''' The first prefix is baseUrl on port under the application's virtual path; prefixes holds
    ''' the ones added with Server.AddPrefix. A baseUrl without a scheme is taken as http.
    ''' </summary>
    Public Sub CreateHost(ByVal baseUrl As String, ByVal port As Integer, ByVal requireAuthentication As Boolean, ByVal realm As String, ByVal defaultDocuments As String(), ByVal restrictedDirs As String(), ByVal prefixes As ArrayList, ByVal bridge As ServerBridge)
        If Not baseUrl.Contains("://") Then
            baseUrl = "http://" & baseUrl
        End If
        _prefixes.Clear()
        _prefixes.Add(baseUrl & ":" & port.ToString & HttpRuntime.AppDomainAppVirtualPath)
        For Each prefix As String In prefixes
            _prefixes.Add(prefix)
        Next
        ' HttpListener takes prefixes that end with a slash only.
        For i As Integer = 0 To _prefixes.Count - 1
            _prefixes(i) = _prefixes(i).TrimEnd("/"c) & "/"
        Next
        _requireAuthentication = requireAuthentication
        _realm = realm
        _defaultDocuments = defaultDocuments
        _restrictedDirs = restrictedDirs
        _bridge = bridge
        _basicPages = bridge.BasicAuthenticationPages
    End Sub

    Public Sub SetIdentity(ByVal identity As WindowsIdentity)
        _identity = identity
    End Sub

    ''' <summary>
    ''' Also called again on the same object when the Server rebuilds its host after a listener
    ''' failure: the old listener is closed first.
    ''' </summary>
    Public Sub Start()
        CloseListener()
        _lastException = Nothing
        Dim listener As New HttpListener()
        For Each prefix As String In _prefixes
            listener.Prefixes.Add(prefix)
        Next
        listener.Realm = _realm
        listener.AuthenticationSchemeSelectorDelegate = AddressOf SelectAuthenticationScheme
        listener.Start()
        _listener = listener

        Dim listenThread As New Thread(AddressOf Listen)
        listenThread.IsBackground = True
        listenThread.Start(listener)
    End Sub

    ''' <summary>
    ''' The failure that stopped the listener; the Server polls it and rebuilds the host.
    ''' </summary>
    Public Function GetLastException() As Exception
        Return _lastException
    End Function

    Public Sub Dispose()
        CloseListener()
    End Sub

    Public Sub [Stop](ByVal immediate As Boolean) Implements IRegisteredObject.Stop
        CloseListener()
        HostingEnvironment.UnregisterObject(Me)
    End Sub

    ''' <summary>
    ''' Anonymous requests are allowed when the Server does not require authentication.
    ''' </summary>
    Public Function IsAnonymousAccessEnabled() As Boolean
        Return Not _requireAuthentication
    End Function

    ''' <summary>
    ''' A path is anonymous unless it contains one of the be_basic.config "basic-locations"
    ''' (already lower case); those always ask for basic authentication.
    ''' </summary>
    Public Function IsAnonymousPath(ByVal path As String) As Boolean
        Dim lowerPath As String = path.ToLower
        For Each location As String In _basicPages
            If location.Length > 0 AndAlso lowerPath.Contains(location) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Raises the Server's Message event and copies the handler's results into args.
    ''' </summary>
    Public Sub RaiseVirtualMessage(ByVal args As MessageEventArgs)
        Dim result As MessageEventArgs = _bridge.HandleMessage(args)
        args.Success = result.Success
        args.Response = result.Response
        args.Exception = result.Exception
    End Sub

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

    Private Sub CloseListener()
        Dim listener As HttpListener = _listener
        _listener = Nothing
        If listener IsNot Nothing Then
            Try
                listener.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The listener answers a request for basic authentication without credentials with 401
    ''' itself; all other requests reach ProcessRequest.
    ''' </summary>
    Private Function SelectAuthenticationScheme(ByVal request As HttpListenerRequest) As AuthenticationSchemes
        If IsAnonymousAccessEnabled() AndAlso IsAnonymousPath(request.Url.PathAndQuery) Then
            Return AuthenticationSchemes.Anonymous
        End If
        Return AuthenticationSchemes.Basic
    End Function

    ''' <summary>
    ''' Accepts requests until the listener is closed. Any other failure is kept for the Server.
    ''' </summary>
    Private Sub Listen(ByVal state As Object)
        Dim listener As HttpListener = DirectCast(state, HttpListener)
        Try
            While listener.IsListening
                ThreadPool.QueueUserWorkItem(AddressOf ProcessRequest, listener.GetContext())
            End While
        Catch ex As Exception
            If listener Is _listener Then
                _lastException = ex
            End If
        End Try
    End Sub

    Private Sub ProcessRequest(ByVal state As Object)
        Dim context As HttpListenerContext = DirectCast(state, HttpListenerContext)
        Try
            If Not (IsAnonymousAccessEnabled() AndAlso IsAnonymousPath(context.Request.Url.PathAndQuery)) Then
                If Not Authenticate(context) Then
                    Exit Sub
                End If
            End If

            Dim worker As New ListenerWorkerRequest(Me, context, HttpRuntime.AppDomainAppVirtualPath, HttpRuntime.AppDomainAppPath, _defaultDocuments, _restrictedDirs)
            worker.SetIdentity(_identity)
            ' For a forbidden or missing path the worker sends the error page itself and gives no
            ' file path; ASP.NET cannot run without one.
            If worker.GetFilePath() Is Nothing Then
                worker.EndOfRequest()
            Else
                HttpRuntime.ProcessRequest(worker)
            End If
        Catch ex As Exception
            _bridge.HandleError(New ServerErrorEventArgs(ex))
            Try
                context.Response.Abort()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Raises the Server's Authenticate event with the request's basic credentials (empty when
    ''' none were sent). A refusal is answered with the handler's status and message, and with a
    ''' new basic challenge when PromptAgain is set.
    ''' </summary>
    Private Function Authenticate(ByVal context As HttpListenerContext) As Boolean
        Dim request As HttpListenerRequest = context.Request
        Dim user As String = String.Empty
        Dim password As String = String.Empty
        Dim authenticationType As String = String.Empty
        If context.User IsNot Nothing Then
            authenticationType = context.User.Identity.AuthenticationType
            Dim basicIdentity As HttpListenerBasicIdentity = TryCast(context.User.Identity, HttpListenerBasicIdentity)
            If basicIdentity IsNot Nothing Then
                user = basicIdentity.Name
                password = basicIdentity.Password
            End If
        End If

        Dim args As New AuthenticateEventArgs(user, password, request.RemoteEndPoint.Address.ToString, authenticationType,
                                              request.IsSecureConnection, request.IsLocal, request.RawUrl, request.Url,
                                              request.UrlReferrer, request.UserAgent, request.UserHostName, request.HttpMethod,
                                              request.ContentLength64, request.ProtocolVersion,
                                              New NameValueCollection(request.Headers), New NameValueCollection(request.QueryString))
        args = _bridge.HandleAuthenticate(args)
        If args.IsAuthenticated Then
            Return True
        End If

        Dim body As Byte() = Encoding.UTF8.GetBytes(If(args.ErrorMessage, String.Empty))
        context.Response.StatusCode = args.ErrorStatusCode
        context.Response.ContentType = args.ErrorMessageResponseType
        If args.PromptAgain Then
            context.Response.AddHeader("WWW-Authenticate", "Basic realm=""" & _realm & """")
        End If
        context.Response.ContentLength64 = body.Length
        context.Response.OutputStream.Write(body, 0, body.Length)
        context.Response.Close()
        Return False
    End Function
End Class
