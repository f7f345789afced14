Namespace Steam
''' <summary>
''' Stores a game name and version
''' </summary>
Public Structure SchemaForGame

    ''' <summary>
    ''' Game name
    ''' </summary>
    Public GameName As String

    ''' <summary>
    ''' Game version
    ''' </summary>
    Public GameVersion As String

End Structure
End Namespace
