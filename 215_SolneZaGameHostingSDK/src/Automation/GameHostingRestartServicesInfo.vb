Namespace Automation
''' <summary>
''' Defines the required parameters for the RestartServices automation function
''' </summary>
<Serializable>
Public Structure GameHostingRestartServicesInfo

    ''' <summary>
    ''' What to do with the selected games and/or servers
    ''' </summary>
    Public Action As Integer

    ''' <summary>
    ''' Affected Game IDs
    ''' </summary>
    Public Games As Integer()

    ''' <summary>
    ''' Affected Server IDs
    ''' </summary>
    Public Servers As Integer()

    ''' <summary>
    ''' Only stops/updates/repairs if the service is empty
    ''' </summary>
    Public OnlyIfEmpty As Boolean
End Structure
End Namespace
