Namespace Automation
''' <summary>
''' Defines the required parameters to reinstall (install + update install) a service
''' </summary>
<Serializable>
Public Structure GameHostingReinstallInfo

    ''' <summary>
    ''' Service ID
    ''' </summary>
    Public ServiceId As Integer

    ''' <summary>
    ''' Custom variables
    ''' </summary>
    Public Variables As String

    ''' <summary>
    ''' Set a Game ID if the service should use a different game after the reinstall
    ''' </summary>
    Public SwitchGameTo As Integer

    ''' <summary>
    ''' Set to True to Keep workshop files (applies to CS:GO and other games with Workshop support)
    ''' </summary>
    Public KeepWorkshopFiles As Boolean
End Structure
End Namespace
