Namespace Automation
''' <summary>
''' Defines the required parameters to perform batch service update install
''' </summary>
<Serializable>
Public Structure GameHostingBatchUpdateInfo

    ''' <summary>
    ''' Game ID
    ''' </summary>
    Public GameId As Integer

    ''' <summary>
    ''' Update ID
    ''' </summary>
    Public UpdateId As Integer

    ''' <summary>
    ''' Missing update list, returned by the automation function
    ''' </summary>
    Public CurrentUpdates As String()

    ''' <summary>
    ''' Set to True if any update available is fine
    ''' </summary>
    Public AnyUpdate As Boolean

    ''' <summary>
    ''' Set to True if only update files should be installed
    ''' </summary>
    Public NoUpdate As Boolean

    ''' <summary>
    ''' Server IDs affected by the update
    ''' </summary>
    Public Servers As Integer()
End Structure
End Namespace
