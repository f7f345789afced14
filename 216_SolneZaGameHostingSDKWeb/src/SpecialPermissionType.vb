Namespace Global.SolneZa.SDK.Security
    ''' <summary>
    ''' Permission ids of the "SpecialPermissions" category that the remote consoles check.
    ''' </summary>
    Public Enum SpecialPermissionType
        ''' <summary>May see the real address of the remote admin connection.</summary>
        ViewRemoteAdminIps = 1
    End Enum
End Namespace
