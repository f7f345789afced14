' User state stored as 1 or 2; zero names no member.
Namespace Objects
    Public Enum UserStatus
        Active = 1
        Suspended = 2
    End Enum
End Namespace
