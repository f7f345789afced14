Imports System.CodeDom.Compiler
Namespace Objects
''' <summary>
''' Flags for the custom variable type enumeration when applying or removing a game template
''' </summary>
<Flags>
Public Enum DefaultGameVariableType

    ''' <summary>
    ''' Replace or remove all custom variables
    ''' </summary>
    All = 0

    ''' <summary>
    ''' Replace or remove all general custom variables
    ''' </summary>
    [Default] = 1

    ''' <summary>
    ''' Replace or remove the command line builder custom variables
    ''' </summary>
    CmdLineBuilder = 2

    ''' <summary>
    ''' Replace or remove the query failure action custom variables
    ''' </summary>
    QueryFailure = 4

    ''' <summary>
    ''' Replace or remove the slot detection custom variables
    ''' </summary>
    SlotDetection = 8

    ''' <summary>
    ''' Replace or remove the brand detection custom variables
    ''' </summary>
    BrandDetection = 16

    ''' <summary>
    ''' Replace or remove the rule detection custom variables
    ''' </summary>
    RuleDetection = 32
End Enum
End Namespace
