Namespace Objects
    ''' <summary>
    ''' Values run from 2 to 4, so 0 and 1 name no member.
    ''' </summary>
    <Serializable>
    Public Enum ServiceStartup
        Automatic = 2
        Manual = 3
        Disabled = 4
    End Enum
End Namespace
