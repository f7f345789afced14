' Carries one request's details to handlers of the server's Authenticate event, and carries their
' verdict back. The request values are fixed when the object is built and are read-only. Only
' IsAuthenticated, ErrorStatusCode, ErrorMessage, ErrorMessageResponseType and PromptAgain can be
' set, so a handler decides by reading the former and answers by writing the latter.
' ServerBase.HandleAuthenticate raises the event with the instance, and its caller reads the
' settable values after every handler has returned.
Imports System.Runtime.InteropServices

''' <summary>
''' Marked serializable, so an instance can be copied by value when it is passed between application
''' domains.
''' </summary>
<Serializable()> _
Public Class AuthenticateEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' Leaves every request value Nothing, empty or zero, and only the field initializers apply, so
    ''' the object starts unauthenticated with a 401 plain-text refusal.
    ''' </summary>
    Sub New()
    End Sub

    ''' <summary>
    ''' Stores each argument as given, with no checks. Uri, Version and the two collections are kept
    ''' by reference, so a handler reading RequestHeaders or QueryString sees the very objects the
    ''' caller supplied.
    ''' </summary>
    Sub New(ByVal user As String, _
            ByVal password As String, _
            ByVal userIpAddress As String, _
            ByVal authenticationType As String, _
            ByVal isSecure As Boolean, _
            ByVal isLocal As Boolean, _
            ByVal rawUrl As String, _
            ByVal url As Uri, _
            ByVal urlReferrer As Uri, _
            ByVal userAgent As String, _
            ByVal userHostName As String, _
            ByVal httpMethod As String, _
            ByVal contentLength As Int64, _
            ByVal protocolVersion As Version, _
            ByVal requestHeaders As Collections.Specialized.NameValueCollection, _
            ByVal queryString As Collections.Specialized.NameValueCollection)
        Me._user = user
        Me._password = password
        ' The address parameter is stored in the field ip, which UserIpAddress returns.
        Me.ip = userIpAddress
        Me._authenticationType = authenticationType
        Me._isSecure = isSecure
        Me._isLocal = isLocal
        Me._rawUrl = rawUrl
        Me._url = url
        Me._urlReferrer = urlReferrer
        Me._userAgent = userAgent
        Me._userHostName = userHostName
        Me._httpMethod = httpMethod
        Me._contentLength = contentLength
        Me._protocolVersion = protocolVersion
        Me._requestHeaders = requestHeaders
        Me._queryString = queryString
    End Sub

    Private _user As String
    Private _password As String
    Private ip As String
    Private _authenticationType As String
    ''' <summary>
    ''' Neither constructor sets this, so it stays False unless a handler sets IsAuthenticated; with
    ''' no handler attached the request counts as not authenticated.
    ''' </summary>
    Private authenticated As Boolean
    Private _isSecure As Boolean
    Private _isLocal As Boolean
    Private _rawUrl As String
    Private _url As Uri
    Private _urlReferrer As Uri
    Private _userAgent As String
    Private _userHostName As String
    Private _httpMethod As String
    Private _contentLength As Int64
    Private _requestHeaders As Collections.Specialized.NameValueCollection
    Private _protocolVersion As Version
    Private _queryString As Collections.Specialized.NameValueCollection
    ''' <summary>
    ''' Defaults for the refusal answer are status 401, this message, and a plain-text content type,
    ''' and a handler may replace any of them before returning.
    ''' </summary>
    Private _errorStatusCode As Integer = 401
    Private _errorMessage As String = "Unauthorized access"
    Private errorMessageType As String = "text/plain"
    ''' <summary>
    ''' Starts True and changes only when a handler sets PromptAgain.
    ''' </summary>
    Private _promptAgain As Boolean = True

    Public ReadOnly Property User() As String
        Get
            Return _user
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            Return _password
        End Get
    End Property

    Public ReadOnly Property UserIpAddress() As String
        Get
            Return ip
        End Get
    End Property

    ''' <summary>
    ''' When several handlers are attached, each runs in turn on this same instance, so the last one
    ''' to set this value decides the outcome.
    ''' </summary>
    Public Property IsAuthenticated() As Boolean
        Get
            Return authenticated
        End Get
        Set(ByVal Value As Boolean)
            authenticated = Value
        End Set
    End Property

    Public Property ErrorMessage() As String
        Get
            Return _errorMessage
        End Get
        Set(ByVal Value As String)
            _errorMessage = Value
        End Set
    End Property

    Public Property ErrorStatusCode() As Integer
        Get
            Return _errorStatusCode
        End Get
        Set(ByVal Value As Integer)
            _errorStatusCode = Value
        End Set
    End Property

    Public Property ErrorMessageResponseType() As String
        Get
            Return errorMessageType
        End Get
        Set(ByVal Value As String)
            errorMessageType = Value
        End Set
    End Property

    Public ReadOnly Property AuthenticationType() As String
        Get
            Return _authenticationType
        End Get
    End Property

    Public Property PromptAgain() As Boolean
        Get
            Return _promptAgain
        End Get
        Set(ByVal value As Boolean)
            _promptAgain = value
        End Set
    End Property


    Public ReadOnly Property IsSecure() As Boolean
        Get
            Return _isSecure
        End Get
    End Property

    Public ReadOnly Property IsLocal() As Boolean
        Get
            Return _isLocal
        End Get
    End Property

    Public ReadOnly Property RawUrl() As String
        Get
            Return _rawUrl
        End Get
    End Property

    Public ReadOnly Property Url() As Uri
        Get
            Return _url
        End Get
    End Property

    Public ReadOnly Property UrlReferrer() As Uri
        Get
            Return _urlReferrer
        End Get
    End Property

    Public ReadOnly Property UserAgent() As String
        Get
            Return _userAgent
        End Get
    End Property

    Public ReadOnly Property UserHostName() As String
        Get
            Return _userHostName
        End Get
    End Property

    Public ReadOnly Property HttpMethod() As String
        Get
            Return _httpMethod
        End Get
    End Property

    Public ReadOnly Property ContentLength() As Int64
        Get
            Return _contentLength
        End Get
    End Property

    Public ReadOnly Property ProtocolVersion() As Version
        Get
            Return _protocolVersion
        End Get
    End Property

    Public ReadOnly Property RequestHeaders() As Collections.Specialized.NameValueCollection
        Get
            Return _requestHeaders
        End Get
    End Property

    Public ReadOnly Property QueryString() As Collections.Specialized.NameValueCollection
        Get
            Return _queryString
        End Get
    End Property
End Class
