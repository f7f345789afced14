Imports System.CodeDom.Compiler

Namespace Objects
''' <summary>
''' Defines map pack types used when installing a Counter Strike: Source map pack to the customer service
''' </summary>
Public Enum MapPackType

    ''' <summary>
    ''' All/selected maps are extracted from a compressed file
    ''' </summary>
    CompressedMapFiles = 1

    ''' <summary>
    ''' All/selected maps are downloaded using the FastDownload service
    ''' </summary>
    MapFileList = 2

End Enum
End Namespace
