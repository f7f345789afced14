' Call outcome: Ok is zero, then two error kinds, not implemented, and explicit true or false
' results.
Namespace Integration
    Public Enum ReturnStatus
        Ok
        SafeError
        AbortError
        NotImplemented
        ReturnTrue
        ReturnFalse
    End Enum
End Namespace
