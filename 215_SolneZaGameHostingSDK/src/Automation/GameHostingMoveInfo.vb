Namespace Automation
''' <summary>
''' Defines the required parameters to move a service
''' </summary>
<Serializable>
Public Structure GameHostingMoveInfo

    ''' <summary>
    ''' Service ID
    ''' </summary>
    Public ServiceId As Integer

    ''' <summary>
    ''' Server ID to service is being moved to
    ''' </summary>
    Public ToServer As Integer

    ''' <summary>
    ''' IP Address to be used by the service after the move
    ''' </summary>
    Public ServerIp As String

    ''' <summary>
    ''' Delete original files on source server after move is complete
    ''' </summary>
    Public DeleteOriginal As Boolean

    ''' <summary>
    ''' Set the old root directory string for manual installed service moves
    ''' </summary>
    Public OldRoot As String

    ''' <summary>
    ''' Type name ("class, assembly") of the file provider client that writes to the target server
    ''' </summary>
    Public DestinationFileProvider As String
End Structure
End Namespace
