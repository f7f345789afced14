Namespace Logging
    ''' <summary>
    ''' Represents a log message.
    ''' </summary>
    Public Class LogEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Represents a log message.
        ''' </summary>
        ''' <param name="message">Log message to send</param>
        Public Sub New(message As String)
            ' The single-argument form logs as a normal, non-debug message.
            Me.New(message, False)
        End Sub

        ''' <summary>
        ''' Represents a log message.
        ''' </summary>
        ''' <param name="message">Log message to send</param>
        ''' <param name="debug">Indicates whether or not the message should be logged as debug</param>
        Public Sub New(message As String, debug As Boolean)
            ' Both values are fixed at construction, since the properties are read-only.
            Me._message = message
            Me._debug = debug
        End Sub

        ''' <summary>
        ''' Returns the log message
        ''' </summary>
        Public ReadOnly Property Message As String
            Get
                Return _message
            End Get
        End Property
        Dim _message As String

        ''' <summary>
        ''' Returns the value that indicates whether or not the message should be logged as debug
        ''' </summary>
        Public ReadOnly Property IsDebug As Boolean
            Get
                Return _debug
            End Get
        End Property
        Dim _debug As Boolean
    End Class
End Namespace
