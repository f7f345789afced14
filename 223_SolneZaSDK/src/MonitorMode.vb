''' <summary>
''' Monitoring mode choice; None is the first member, zero, and so the default.
''' </summary>
Public Enum MonitorMode
    None
    Console
    Service
    Files
End Enum
