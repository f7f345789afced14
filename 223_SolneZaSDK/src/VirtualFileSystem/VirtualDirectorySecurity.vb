Imports SolneZa.SDK.Database

Namespace VirtualFileSystem
    ''' <summary>
    ''' Describes one virtual directory handed out for a user (root path, permissions, name) and
    ''' the extra rules applied inside it. Sent through CommandResponse.ReturnData, JSON and AppData.
    ''' </summary>
    <Serializable()> Public Class VirtualDirectorySecurity
        Public Property RootPhysicalPath As String
        Public Property RealPhysicalPath As String
        Public Property ServerId As Integer
        Public Property VirtualDirectoryName As String
        Public Property RelativeExecutable As String
        Public Property Permissions As Permission
        Public Property PermissionMode As PermissionMode
        Public Property PermissionType As PermissionType
        Public Property Filters As String
        Public Property Attributes As XmlField
        Public Property DisableSymlinkCheck As Boolean
        Public Property DisableOwnerCheck As Boolean
        Public Property AdditionalPermissions As VirtualDirectorySecurity()
    End Class
End Namespace
