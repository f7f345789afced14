' Holds the settings and run state for Server and turns calls from the hosted side into events.
' Server fills the settings once through the protected setters during construction and sets
' Started and Errored as it starts and stops; the public properties expose them read-only. The
' public Handle methods and ThrowError raise BeginRequest, EndRequest, Error, Authenticate and
' Message on this object, with only the Error path filtered by shutdownInProgress.
Imports System.Configuration
Imports System.IO
Imports System.Web
Imports System.Web.Configuration

Public Class ServerBase
    Private _port As Integer
    Private _virtualPath As String
    Private _physicalPath As String
    Private _requireAuthentication As Boolean
    ''' <summary>
    ''' Holds an empty array, not Nothing, when no config file or setting is found.
    ''' </summary>
    Private basicPages As String() = {}
    Private _started As Boolean
    Private _errored As Boolean
    Private _startException As Exception

    Private hostBridge As ServerBridge
    ''' <summary>
    ''' Server writes this on Start and Stop, and while it is True HandleError drops errors.
    ''' </summary>
    Protected shutdownInProgress As Boolean

    Friend Function GetHostBridge() As ServerBridge
        Return hostBridge
    End Function

    Friend Sub SetHostBridge(ByVal bridge As ServerBridge)
        hostBridge = bridge
    End Sub

    Public ReadOnly Property Port() As Integer
        Get
            Return _port
        End Get
    End Property

    Public ReadOnly Property VirtualPath() As String
        Get
            Return _virtualPath
        End Get
    End Property
    Public ReadOnly Property PhysicalPath() As String
        Get
            Return _physicalPath
        End Get
    End Property
    Public ReadOnly Property RequireAuthentication() As Boolean
        Get
            Return _requireAuthentication
        End Get
    End Property
    Public ReadOnly Property BasicAuthenticationPages() As String()
        Get
            Return basicPages
        End Get
    End Property
    Public ReadOnly Property Started() As Boolean
        Get
            Return _started
        End Get
    End Property
    Public ReadOnly Property Errored() As Boolean
        Get
            Return _errored
        End Get
    End Property
    Public ReadOnly Property StartException() As Exception
        Get
            Return _startException
        End Get
    End Property

    Protected Sub SetPort(ByVal port As Integer)
        Me._port = port
    End Sub

    Protected Sub SetPhysicalPath(ByVal physicalPath As String)
        Me._physicalPath = physicalPath

        ' Reads be_basic.config in the site folder as a standalone configuration file. The
        ' basic-locations setting is lowercased and split on commas without trimming, so "Admin,
        ' /Reports" becomes "admin" and " /reports". Any failure is swallowed and leaves the list
        ' as it was.
        Try
            Dim WebConfig As System.Configuration.Configuration = ConfigurationManager.OpenMappedExeConfiguration(New ExeConfigurationFileMap With {.ExeConfigFilename = IO.Path.Combine(physicalPath, "be_basic.config")}, ConfigurationUserLevel.None)
            If WebConfig.AppSettings.Settings("basic-locations") IsNot Nothing Then
                basicPages = WebConfig.AppSettings.Settings("basic-locations").Value.ToLower.Split(","c)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Protected Sub SetVirtualPath(ByVal virtualPath As String)
        Me._virtualPath = virtualPath
    End Sub

    Protected Sub SetRequireAuthentication(ByVal requireAuthentication As Boolean)
        Me._requireAuthentication = requireAuthentication
    End Sub

    Protected Sub SetStarted(ByVal started As Boolean)
        Me._started = started
    End Sub

    Protected Sub SetErrored(ByVal errored As Boolean)
        Me._errored = errored
    End Sub

    Protected Sub SetStartException(ByVal startException As Exception)
        Me._startException = startException
    End Sub

    Public Event BeginRequest As RequestEventHandler
    Public Event EndRequest As RequestEventHandler
    Public Event [Error] As ServerErrorEventHandler
    Public Event Authenticate As AuthenticateEventHandler
    Public Event Message As MessageEventHandler

    Public Sub HandleBeginRequest(ByVal args As RequestEventArgs)
        RaiseEvent BeginRequest(Me, args)
    End Sub

    Public Sub HandleEndRequest(ByVal args As RequestEventArgs)
        RaiseEvent EndRequest(Me, args)
    End Sub

    Public Sub HandleError(ByVal args As ServerErrorEventArgs)
        ' Errors reported while Stop tears the host down are dropped here.
        If shutdownInProgress = False Then
            RaiseEvent [Error](Me, args)
        End If
    End Sub

    ''' <summary>
    ''' With no handler attached, RaiseEvent does nothing, so the caller reads back the defaults,
    ''' including IsAuthenticated False.
    ''' </summary>
    Public Sub HandleAuthenticate(ByRef args As AuthenticateEventArgs)
        RaiseEvent Authenticate(Me, args)
    End Sub

    Public Sub HandleMessage(ByRef args As MessageEventArgs)
        RaiseEvent Message(Me, args)
    End Sub

    ''' <summary>
    ''' Raises Error regardless of shutdownInProgress, and Server uses it for failures in its
    ''' polling loop.
    ''' </summary>
    Public Sub ThrowError(ByVal ex As Exception)
        RaiseEvent [Error](Me, New ServerErrorEventArgs(ex))
    End Sub

End Class
