' User kind numbered 1 to 3; zero names no member.
Namespace Objects
    Public Enum UserType
        User = 1
        SubAdmin
        Admin
    End Enum
End Namespace
