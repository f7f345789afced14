Namespace Security
    ''' <summary>
    ''' The custom permission flags SupportSecurity.UserHasRequiredPermission checks (the type its
    ''' GetFlagsType hands to the security manager).
    ''' </summary>
    <Flags>
    Public Enum SupportPermissionFlags
        None = 0
        ''' <summary>The support module is enabled in its configuration.</summary>
        SupportEnabled = 1
        ''' <summary>The account's provider has support enabled and may receive its tickets.</summary>
        CanCreateTickets = 2
        ''' <summary>A sub-user whose settings allow it to view tickets.</summary>
        SubUserCanViewTickets = 4
    End Enum
End Namespace
