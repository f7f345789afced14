Namespace GameMonitor
''' <summary>
''' Defines monitoring rule actions
''' </summary>
<Flags()>
Public Enum ActionFlags

    ''' <summary>
    ''' Stop the service
    ''' </summary>
    StopService = 1

    ''' <summary>
    ''' Restart the service
    ''' </summary>
    RestartService = 2

    ''' <summary>
    ''' Disable the service
    ''' </summary>
    DisableService = 4

    ''' <summary>
    ''' Send an email to the user
    ''' </summary>
    EmailUser = 8

End Enum
End Namespace
