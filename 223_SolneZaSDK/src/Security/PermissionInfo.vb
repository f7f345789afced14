' Permission entry keyed by module id and number; Flags and CustomFlags both use PermissionFlags.
Namespace Security
    Public Structure PermissionInfo
        Public ModuleId As String
        Public PermissionId As Integer
        Public Flags As PermissionFlags
        Public CustomFlags As PermissionFlags
        Public Source As String
    End Structure
End Namespace
