''' <summary>
''' Base of the update chunks (UpdateChunk). Nothing in the source reads a chunk through it; it
''' holds no members of its own.
''' </summary>
Friend MustInherit Class ChunkBase
End Class
