Namespace Automation
''' <summary>
''' Defines the required parameters to perform a service map pack install
''' </summary>
<Serializable>
Public Structure GameHostingMapPackInstallInfo

    ''' <summary>
    ''' Service ID
    ''' </summary>
    Public ServiceId As Integer

    ''' <summary>
    ''' Map Pack ID
    ''' </summary>
    Public MapPackId As Integer

    ''' <summary>
    ''' Specify selected files if the map pack type is set to map files
    ''' </summary>
    Public MapFiles As String()

    ''' <summary>
    ''' Overwrite the map pack if it is not installed
    ''' </summary>
    Public Overwrite As Boolean
End Structure
End Namespace
