Imports System.CodeDom.Compiler
Namespace Objects
''' <summary>
''' Defines where to extract external downloads on the server
''' </summary>
Public Enum ExternalDownloadExtractOptions

    ''' <summary>
    ''' No extraction
    ''' </summary>
    DontExtract = 0

    ''' <summary>
    ''' Extract to the game install folder
    ''' </summary>
    ExtractToGameInstalls = 1

    ''' <summary>
    ''' Create a subfolder and extract there
    ''' </summary>
    ExtractToSubFolder = 2
End Enum
End Namespace
