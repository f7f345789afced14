Namespace Automation
''' <summary>
''' Defines the required parameters to perform a service update install
''' </summary>
<Serializable>
Public Structure GameHostingUpdateInstallInfo

    ''' <summary>
    ''' Service ID
    ''' </summary>
    Public ServiceId As Integer

    ''' <summary>
    ''' Update ID
    ''' </summary>
    Public UpdateId As Integer

    ''' <summary>
    ''' Specifies whether this update install is part of a mod version control update
    ''' </summary>
    Public MVC As Boolean
End Structure
End Namespace
