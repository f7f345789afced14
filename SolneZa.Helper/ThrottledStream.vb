Imports System.Diagnostics

''' <summary>
''' Wraps a stream and limits how many bytes per second are read from or written to it.
''' A limit of zero or less means no limit. Closing it closes the wrapped stream.
''' </summary>
Public Class ThrottledStream
    Inherits Stream

    Private ReadOnly _baseStream As Stream
    Private _maximumBytesPerSecond As Long
    Private _byteCount As Long
    Private ReadOnly _clock As New Stopwatch()

    Public Sub New(baseStream As Stream, maximumBytesPerSecond As Long)
        If baseStream Is Nothing Then Throw New ArgumentNullException(NameOf(baseStream))
        _baseStream = baseStream
        Me.MaximumBytesPerSecond = maximumBytesPerSecond
    End Sub

    ''' <summary>Bytes per second; zero or less turns the limit off. Setting it restarts the measure.</summary>
    Public Property MaximumBytesPerSecond As Long
        Get
            Return _maximumBytesPerSecond
        End Get
        Set(value As Long)
            _maximumBytesPerSecond = value
            _byteCount = 0
            _clock.Restart()
        End Set
    End Property

    Public Overrides ReadOnly Property CanRead As Boolean
        Get
            Return _baseStream.CanRead
        End Get
    End Property

    Public Overrides ReadOnly Property CanSeek As Boolean
        Get
            Return _baseStream.CanSeek
        End Get
    End Property

    Public Overrides ReadOnly Property CanWrite As Boolean
        Get
            Return _baseStream.CanWrite
        End Get
    End Property

    Public Overrides ReadOnly Property Length As Long
        Get
            Return _baseStream.Length
        End Get
    End Property

    Public Overrides Property Position As Long
        Get
            Return _baseStream.Position
        End Get
        Set(value As Long)
            _baseStream.Position = value
        End Set
    End Property

    Public Overrides Sub Flush()
        _baseStream.Flush()
    End Sub

    Public Overrides Function Read(buffer() As Byte, offset As Integer, count As Integer) As Integer
        Dim bytesRead As Integer = _baseStream.Read(buffer, offset, count)
        Throttle(bytesRead)
        Return bytesRead
    End Function

    Public Overrides Sub Write(buffer() As Byte, offset As Integer, count As Integer)
        Throttle(count)
        _baseStream.Write(buffer, offset, count)
    End Sub

    Public Overrides Function Seek(offset As Long, origin As SeekOrigin) As Long
        Return _baseStream.Seek(offset, origin)
    End Function

    Public Overrides Sub SetLength(value As Long)
        _baseStream.SetLength(value)
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then _baseStream.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>Sleeps until the bytes moved so far fit the rate.</summary>
    Private Sub Throttle(byteCount As Integer)
        If _maximumBytesPerSecond <= 0 OrElse byteCount <= 0 Then Return
        _byteCount += byteCount
        Dim dueMilliseconds As Long = _byteCount * 1000 \ _maximumBytesPerSecond
        Dim waitMilliseconds As Long = dueMilliseconds - _clock.ElapsedMilliseconds
        If waitMilliseconds > 0 Then Thread.Sleep(CInt(Math.Min(waitMilliseconds, Integer.MaxValue)))
    End Sub

End Class
