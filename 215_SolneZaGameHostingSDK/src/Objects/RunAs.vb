Imports System.CodeDom.Compiler

Namespace Objects
''' <summary>
''' Defines user options for running and creating services
''' </summary>
Public Enum RunAs

    ''' <summary>
    ''' The daemon agent service is running as, also known as system user
    ''' </summary>
    LocalSystem = 0

    ''' <summary>
    ''' A specific user account, specified in a custom variable or dynamic variable
    ''' </summary>
    GameUser = 1

    ''' <summary>
    ''' A specific user account provided during the Create and/or Install Mod/Update function call
    ''' </summary>
    SpecificUser = 2

    ''' <summary>
    ''' A generated and encrypted user account per service
    ''' </summary>
    UserPerService = 3

    ''' <summary>
    ''' A generated and encrypted user account per user-service owner
    ''' </summary>
    UserPerUser = 4

    ''' <summary>
    ''' Special option for Docker containers, Run As is set to container default settings
    ''' </summary>
    Docker = 5

End Enum
End Namespace
