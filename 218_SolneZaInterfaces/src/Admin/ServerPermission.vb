Namespace Admin

    ''' <summary>
    ''' Permission ids of the services module ("SolneZa.SDK.Services") checked on servers.
    ''' </summary>
    Public Enum ServerPermission
        StopServices = 1
    End Enum

End Namespace
