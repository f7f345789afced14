Namespace Automation
''' <summary>
''' Defines the required parameters to delete services automatically
''' </summary>
<Serializable>
Public Structure GameHostingDeletionInfo
    ''' <summary>
    ''' Service IDs
    ''' </summary>
    Public ServiceIds As Integer()

    ''' <summary>
    ''' TeamSpeak3 IDs
    ''' </summary>
    Public VoiceServiceIds As String()

    ''' <summary>
    ''' If set to True, owners of the services are deleted as well
    ''' </summary>
    Public DeleteOwner As Boolean

    ''' <summary>
    ''' If specified, then only deletes services owned by this user ID
    ''' </summary>
    Public UserId As Integer

    ''' <summary>
    ''' If specified with userid, then no exception is thrown if user has services
    ''' </summary>
    Public NoExceptionIfUserHasServices As Boolean

End Structure
End Namespace
