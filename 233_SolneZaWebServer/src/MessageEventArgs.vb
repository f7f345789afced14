''' <summary>
''' Carries one message from an event's raiser to its handlers. The type, text, arguments and wait
''' flag are fixed at construction and read-only, while Success, Response and Exception can be set,
''' so a handler can hand a result back to the raiser through the same instance. Being Serializable,
''' an instance serializes only if whatever objects Arguments, Response and Exception hold are
''' serializable too.
''' </summary>
<Serializable()> _
Public Class MessageEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' arguments is stored as Object, so through this constructor Arguments holds a String or
    ''' Nothing.
    ''' </summary>
    Sub New(ByVal messageType As Integer, ByVal message As String, ByVal arguments As String, _
            ByVal waitForResponse As Boolean)
        Me._messageType = messageType
        Me._message = message
        Me._arguments = arguments
        Me._waitForResponse = waitForResponse
    End Sub

    Private _messageType As Integer
    Private _message As String
    Private _arguments As Object
    ''' <summary>
    ''' Response, Success and Exception start as Nothing, False and Nothing. Only a handler fills
    ''' them in.
    ''' </summary>
    Private _response As Object
    ''' <summary>
    ''' The class never reads this flag itself; it is only stored and passed through to whoever
    ''' handles the message.
    ''' </summary>
    Private _waitForResponse As Boolean
    Private _success As Boolean
    Private _exception As Exception

    Public ReadOnly Property MessageType() As Integer
        Get
            Return _messageType
        End Get
    End Property

    Public ReadOnly Property Message() As String
        Get
            Return _message
        End Get
    End Property

    Public ReadOnly Property Arguments() As Object
        Get
            Return _arguments
        End Get
    End Property

    Public ReadOnly Property WaitForResponse() As Boolean
        Get
            Return _waitForResponse
        End Get
    End Property

    Public Property Success() As Boolean
        Get
            Return _success
        End Get
        Set(ByVal Value As Boolean)
            _success = Value
        End Set
    End Property

    ''' <summary>
    ''' Typed as Object, so the reader must cast it to whatever type the handler stored.
    ''' </summary>
    Public Property Response() As Object
        Get
            Return _response
        End Get
        Set(ByVal Value As Object)
            _response = Value
        End Set
    End Property

    ''' <summary>
    ''' Lets a handler record a failure as a value on the arguments, which the raiser can inspect
    ''' after the event call returns.
    ''' </summary>
    Public Property Exception() As Exception
        Get
            Return _exception
        End Get
        Set(ByVal Value As Exception)
            _exception = Value
        End Set
    End Property
End Class
