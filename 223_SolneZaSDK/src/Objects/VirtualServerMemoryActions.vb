' Combinable memory actions; EmailUser is 2 implicitly, so StopServices Or EmailUser is 3.
Namespace Objects
    <Flags()>
    Public Enum VirtualServerMemoryActions
        StopServicesUntilMemoryIsWithingLimits = 1
        EmailUser
        RestartServicesUntilMemoryIsWithingLimits = 4
    End Enum
End Namespace
