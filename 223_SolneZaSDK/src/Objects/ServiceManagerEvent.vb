' Service events numbered 1 to 6; zero names none, so an unset value matches no event.
Namespace Objects
    Public Enum ServiceManagerEvent
        BeforeStart = 1
        AfterStop
        AfterStart
        BeforeStop
        ProcessCrashed
        ServiceCrashedMessage
    End Enum
End Namespace
