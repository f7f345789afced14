Namespace Security
    ''' <summary>
    ''' Permission ids of the "SpecialPermissions" module.
    ''' </summary>
    Public Enum SpecialPermissionType
        ViewRemoteAdminIps = 1
    End Enum
End Namespace
