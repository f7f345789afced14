Imports System.CodeDom.Compiler

Namespace Objects
''' <summary>
''' Flags to define the install type and service mod install options
''' </summary>
<Flags()>
Public Enum InstallType

    ''' <summary>
    ''' Silent install = no user input required
    ''' </summary>
    Silent = 0

    ''' <summary>
    ''' Shows the run-as selection dialog and the default variable input dialog
    ''' </summary>
    DefaultValues = 1

    ''' <summary>
    ''' Shows the Config Editor on the server
    ''' </summary>
    ConfigEditor = 2

    ''' <summary>
    ''' The mod is installed from the service's InstallMod page rather than by a task
    ''' </summary>
    WebRedirect = 4

    ''' <summary>
    ''' The mod is installed without a scheduler task
    ''' </summary>
    NoTask = 8

End Enum
End Namespace
