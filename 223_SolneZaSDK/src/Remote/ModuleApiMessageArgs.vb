Namespace Remote
    ''' <summary>
    ''' Serializable, so instances cross remoting and application domain boundaries as copies, and
    ''' changes made on the receiving side do not reach the sender's instance.
    ''' </summary>
    <Serializable()>
    Public Class ModuleApiMessageArgs
        Inherits EventArgs

        Private _arguments As Object
        Private _exception As Exception
        Private _message As String
        Private _messageType As ModuleApiMessageType
        Private _response As Object
        Private _success As Boolean
        Private _waitForResponse As Boolean

        ''' <summary>
        ''' Leaves every field at its default: Nothing, False and the enum's zero value.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Sets only the request side; Response, Success and Exception keep their defaults.
        ''' </summary>
        Public Sub New(ByVal messageType As ModuleApiMessageType, ByVal message As String, ByVal arguments As Object,
                       ByVal waitForResponse As Boolean)
            _messageType = messageType
            _message = message
            _arguments = arguments
            _waitForResponse = waitForResponse
        End Sub

        Public Property Arguments() As Object
            Get
                Return _arguments
            End Get
            Set(ByVal value As Object)
                _arguments = value
            End Set
        End Property

        Public Property Exception() As Exception
            Get
                Return _exception
            End Get
            Set(ByVal value As Exception)
                _exception = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return _message
            End Get
            Set(ByVal value As String)
                _message = value
            End Set
        End Property

        Public Property MessageType() As ModuleApiMessageType
            Get
                Return _messageType
            End Get
            Set(ByVal value As ModuleApiMessageType)
                _messageType = value
            End Set
        End Property

        ''' <summary>
        ''' Response, Success and Exception have no constructor parameter and are set only through
        ''' their setters.
        ''' </summary>
        Public Property Response() As Object
            Get
                Return _response
            End Get
            Set(value As Object)
                _response = value
            End Set
        End Property

        Public Property Success() As Boolean
            Get
                Return _success
            End Get
            Set(value As Boolean)
                _success = value
            End Set
        End Property

        ''' <summary>
        ''' Stored together with the message; nothing in this class acts on it.
        ''' </summary>
        Public Property WaitForResponse() As Boolean
            Get
                Return _waitForResponse
            End Get
            Set(value As Boolean)
                _waitForResponse = value
            End Set
        End Property
    End Class
End Namespace
