Namespace Automation
''' <summary>
''' Defines the required parameters to perform batch service mod install
''' </summary>
<Serializable>
Public Structure GameHostingBatchModInstallInfo

    ''' <summary>
    ''' Game ID
    ''' </summary>
    Public GameId As Integer

    ''' <summary>
    ''' Mod ID
    ''' </summary>
    Public ModId As Integer

    ''' <summary>
    ''' Server IDs affected by the update
    ''' </summary>
    Public Servers As Integer()
End Structure
End Namespace
