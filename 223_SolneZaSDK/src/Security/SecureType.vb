' Security level; None is zero and so the default value.
Namespace Security
    Public Enum SecureType
        None
        Login
        Full
    End Enum
End Namespace
