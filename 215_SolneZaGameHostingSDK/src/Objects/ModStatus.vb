Namespace Objects
''' <summary>
''' Defines the mod installation status
''' </summary>
Public Enum ModStatus

    ''' <summary>
    ''' Not installed
    ''' </summary>
    NotInstalled = 0

    ''' <summary>
    ''' Fully installed
    ''' </summary>
    Installed = 1

    ''' <summary>
    ''' An update is available to install
    ''' </summary>
    UpdateAvailable = 2

End Enum
End Namespace
