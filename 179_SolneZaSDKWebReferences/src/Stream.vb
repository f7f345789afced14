''' <summary>
''' Abstract byte stream that CompoundStream implements, with the usual stream members but the seek
''' origin passed as Integer. Dispose and Close both end in Dispose(True) followed by
''' GC.SuppressFinalize. ReadByte and WriteByte default to one-byte Read and Write calls, which
''' subclasses may override.
''' </summary>
Friend MustInherit Class Stream
    Implements IDisposable

    Public MustOverride ReadOnly Property CanRead As Boolean
    Public MustOverride ReadOnly Property CanSeek As Boolean
    Public MustOverride ReadOnly Property CanWrite As Boolean

    Public MustOverride ReadOnly Property Length As Long
    Public MustOverride Property Position As Long

    Public MustOverride Function Read(buffer As Byte(), offset As Integer, count As Integer) As Integer
    Public MustOverride Function Seek(offset As Long, origin As Integer) As Long
    Public MustOverride Sub SetLength(value As Long)

    Public MustOverride Sub Flush()

    Protected Overridable Sub Dispose(disposing As Boolean)
    End Sub

    Public Overridable Sub Close()
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close()
    End Sub

    ''' <summary>
    ''' Returns -1 when Read yields no byte, otherwise the byte as 0 to 255.
    ''' </summary>
    Public Overridable Function ReadByte() As Int32
        Dim buf As Byte() = New Byte(0) {}
        If Read(buf, 0, 1) = 0 Then Return -1
        Return buf(0)
    End Function

    Public Overridable Sub WriteByte(value As Byte)
        Dim buf As Byte() = New Byte(0) {}
        buf(0) = value
        Write(buf, 0, 1)
    End Sub

    Public MustOverride Sub Write(buffer As Byte(), offset As Integer, count As Integer)
End Class
