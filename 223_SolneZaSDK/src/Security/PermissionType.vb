' Permission scope; Unknown is -1, so zero means Global.
Namespace Security
    Public Enum PermissionType
        Unknown = -1
        [Global] = 0
        SubAdmin = 1
        User = 2
    End Enum
End Namespace
