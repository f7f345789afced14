Imports System.CodeDom.Compiler

Namespace Objects
''' <summary>
''' Defines the slot SKU type
''' </summary>
Public Enum PackageSlotsType

    ''' <summary>
    ''' All slots are created using the same package
    ''' </summary>
    [Shared] = 0

    ''' <summary>
    ''' Game and Teamspeak slots are created using different packages
    ''' </summary>
    SeparateGameVoice = 1

    ''' <summary>
    ''' All slots are created using the slot type specific package
    ''' </summary>
    AllSeparate = 2

End Enum
End Namespace
