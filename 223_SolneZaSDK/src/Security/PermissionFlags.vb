' Permission bit flags; each member is a distinct power of two up to 4096, so combinations stay
' distinct, and Administrators Or Users is 72.
Namespace Security
    <Flags()>
    Public Enum PermissionFlags
        None = 0
        SelectedUser = 1
        NoSelectedUser = 2
        ParentUser = 4
        Administrators = 8
        SystemSubAdministrators = 16
        UserSubAdministrators = 32
        Users = 64
        SelectedUserRequired = 128
        ViewingOwnProfile = 256
        Negation = 512
        SelectedSubUserRequired = 1024
        SubUsers = 2048
        UserHasEnabledServerAssigned = 4096
    End Enum
End Namespace
