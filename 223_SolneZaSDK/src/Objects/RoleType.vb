' Role kind; User is zero and so the default value.
Namespace Objects
    Public Enum RoleType
        User
        SubAdmin
    End Enum
End Namespace
