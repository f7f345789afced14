Namespace Automation
''' <summary>
''' Defines the required parameters to perform a service mod install
''' </summary>
<Serializable>
Public Structure GameHostingModInstallInfo

    ''' <summary>
    ''' Service ID
    ''' </summary>
    Public ServiceId As Integer

    ''' <summary>
    ''' Mod ID
    ''' </summary>
    Public ModId As Integer

    ''' <summary>
    ''' Custom variables defined for this mod
    ''' </summary>
    Public Variables As String

    ''' <summary>
    ''' Just update the mod
    ''' </summary>
    Public Update As Boolean

    ''' <summary>
    ''' Specifies whether this mod install is part of a mod version control update
    ''' </summary>
    Public MVC As Boolean
End Structure
End Namespace
