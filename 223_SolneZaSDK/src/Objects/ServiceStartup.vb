Namespace Objects
    ''' <summary>
    ''' Values run from 2 to 5, so 0 and 1 name no member.
    ''' </summary>
    <Serializable>
    Public Enum ServiceStartup
        Automatic = 2
        Manual = 3
        Disabled = 4
        StandbyAdmin = 5
    End Enum
End Namespace
