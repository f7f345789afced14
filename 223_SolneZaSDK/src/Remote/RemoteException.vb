Imports System.Runtime.Serialization
Imports System.Web
Imports System.IO
Imports System.Xml
Imports System.Web.Services.Protocols
Imports SolneZa.Helper

Namespace Remote
    ''' <summary>
    ''' Serializable with a custom GetObjectData and a matching protected constructor, so the server
    ''' details, log message and log flag survive serialization.
    ''' </summary>
    <Serializable()>
    Public Class RemoteException
        Inherits SoapException

        ''' <summary>
        ''' True unless a writeToLog constructor passes False; the value is carried through
        ''' serialization.
        ''' </summary>
        Private _writeToLog As Boolean = True
        Private _serverId As Integer = 0
        Private _serverIP As String = String.Empty
        Private _serverName As String = String.Empty
        Private _messageForLog As String = String.Empty

        ''' <summary>
        ''' Reads the five values that GetObjectData writes, under the same key names. Renaming a
        ''' key on one side makes these reads throw SerializationException.
        ''' </summary>
        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)

            _serverId = info.GetInt32("ServerId")
            _serverIP = info.GetString("ServerIP")
            _serverName = info.GetString("ServerName")
            _messageForLog = info.GetString("MessageForLog")
            _writeToLog = info.GetBoolean("WriteToLog")

            If Utility.IsMonoEnvironment() Then
                Try
                    'Mono Serialization: coz, for data serialization, xml serialization is used and not just binary
                    'Hence we need to manually serialize everything
                    'Also We need to set Non readonly fields
                    Reflector.SetField(Me, "innerException", info.GetValue("InnerException", GetType(Exception)))
                    ' The keys are those written by base Exception serialization. A missing key or
                    ' field drops into the empty Catch, which skips the remaining assignments
                    ' without error.
                    Reflector.SetField(Me, "helpURL", info.GetString("HelpURL"))
                    Reflector.SetField(Me, "stackTraceString", info.GetString("StackTraceString"))
                    Reflector.SetField(Me, "remoteStackTraceString", info.GetString("RemoteStackTraceString"))
                    Reflector.SetField(Me, "remoteStackIndex", info.GetString("RemoteStackIndex"))
                    Reflector.SetField(Me, "exceptionMethod", info.GetString("ExceptionMethod"))
                    Reflector.SetField(Me, "source", info.GetString("Source"))
                    Me.HResult = info.GetInt32("HResult")
                    Me.Source = info.GetString("Source")
                Catch
                End Try
            End If
        End Sub

        Public Sub New(ByVal message As String, ByVal messageForLog As String, ByVal innerException As Exception)
            ' Needs HttpContext.Current, so this constructor, and every other public one because
            ' they all chain to it, works only during an HTTP request. The request URL becomes the
            ' fault actor, and the detail element is an empty stacktrace node.
            MyBase.New(message, SoapException.ServerFaultCode, HttpContext.Current.Request.Url.ToString(),
                String.Empty,
                "SolneZa_server_error", New XmlDocument().ReadNode(XmlReader.Create(New StringReader("<stacktrace/>"))),
                Nothing, innerException)

            ' Server identity is taken from this server's configuration at construction time, not
            ' from the caller.
            _serverId = MonitorConfiguration.ThisServer.ServerId
            _serverIP = MonitorConfiguration.ThisServer.PrimaryIp
            _serverName = MonitorConfiguration.ThisServer.Name
            _messageForLog = messageForLog
        End Sub

        ' RemoteException message to remote client should be the same as message in log 
        Public Sub New(ByVal message As String, ByVal innerException As Exception)
            Me.New(message, message, innerException)
        End Sub

        Public Sub New(ByVal message As String, ByVal innerException As Exception, writeToLog As Boolean)
            Me.New(message, message, innerException)
            ' Set after chaining because the chained constructor leaves the default True.
            _writeToLog = writeToLog
        End Sub

        Public Sub New(ByVal innerException As Exception)
            ' innerException must not be Nothing, since its Message is read before chaining.
            Me.New(innerException.Message, innerException)
        End Sub

        Public Sub New(ByVal innerException As Exception, writeToLog As Boolean)
            Me.New(innerException.Message, innerException)
            _writeToLog = writeToLog
        End Sub

        Public ReadOnly Property ServerId() As Integer
            Get
                Return _serverId
            End Get
        End Property

        Public ReadOnly Property ServerIp() As String
            Get
                Return _serverIP
            End Get
        End Property

        Public ReadOnly Property ServerName() As String
            Get
                Return _serverName
            End Get
        End Property

        Public ReadOnly Property MessageForLog() As String
            Get
                Return _messageForLog
            End Get
        End Property

        Public ReadOnly Property WriteToLog() As Boolean
            Get
                Return _writeToLog
            End Get
        End Property

        ''' <summary>
        ''' Adds the five fields after the base data, using the same key names the protected
        ''' constructor reads.
        ''' </summary>
        Public Overrides Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.GetObjectData(info, context)
            info.AddValue("ServerId", ServerId)
            info.AddValue("ServerIP", ServerIp)
            info.AddValue("ServerName", ServerName)
            info.AddValue("MessageForLog", MessageForLog)
            info.AddValue("WriteToLog", WriteToLog)
        End Sub

        Public Overrides Function ToString() As String
            ' String.Replace rejects an empty search string, hence this guard.
            If String.IsNullOrEmpty(Me.Message) Then
                Return MyBase.ToString()
            End If

            ' Clients see Message, while ToString swaps in MessageForLog. With Message "Access
            ' denied" and MessageForLog "Access denied for job 7", every occurrence of the first
            ' text in the base output becomes the second, including occurrences inside inner
            ' exception text.
            Return MyBase.ToString().Replace(Me.Message, MessageForLog)
        End Function
    End Class
End Namespace
