''' <summary>
''' Holds one update chunk's index, byte payload, separately stored payload length and integer flags
''' behind getter/setter pairs that store values unchecked.
''' </summary>
Friend NotInheritable Class UpdateChunk
    Inherits ChunkBase
    
    Private chunkIndex As Integer
    
    Private payload As Byte()
    
    ''' <summary>
    ''' Nothing here keeps this equal to the payload array's length.
    ''' </summary>
    Private payloadLength As Long
    
    Private flags As Integer
    
    Public Function GetChunkIndex() As Integer
        Return Me.chunkIndex
    End Function
    
    Public Sub SetChunkIndex(ByVal value As Integer)
        Me.chunkIndex = value
    End Sub
    
    Public Function GetPayload() As Byte()
        Return Me.payload
    End Function
    
    ''' <summary>
    ''' Keeps the caller's array reference, so later edits to that array show through GetPayload.
    ''' </summary>
    Public Sub SetPayload(ByVal value As Byte())
        Me.payload = value
    End Sub
    
    Public Function GetPayloadLength() As Long
        Return Me.payloadLength
    End Function
    
    Public Sub SetPayloadLength(ByVal value As Long)
        Me.payloadLength = value
    End Sub
    
    Public Function GetFlags() As Integer
        Return Me.flags
    End Function
    
    Public Sub SetFlags(ByVal value As Integer)
        Me.flags = value
    End Sub
End Class
