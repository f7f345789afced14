' Keep-alive setting; UseGlobal is zero, so an unset value is UseGlobal.
Namespace Objects
    Public Enum KeepAlive
        UseGlobal
        Enabled
        Disabled
    End Enum
End Namespace
