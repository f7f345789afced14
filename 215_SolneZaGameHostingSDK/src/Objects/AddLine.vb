Namespace Objects
''' <summary>
''' Defines game configuration or custom script add line event types
''' </summary>
Public Enum AddLineEvent

    ''' <summary>
    ''' When configuration file is being installed or service is being installed
    ''' </summary>
    Install = 0

    ''' <summary>
    ''' When configuration file is being uninstalled or service is being uninstalled
    ''' </summary>
    Uninstall = 1

End Enum

''' <summary>
''' Defines game configuration or custom script add line types
''' </summary>
Public Enum AddLineType

    ''' <summary>
    ''' Adds the new lines at the start of the file
    ''' </summary>
    StartOfFile = 0

    ''' <summary>
    ''' Adds the new lines at the end of the file
    ''' </summary>
    EndOfFile = 1

    ''' <summary>
    ''' Adds the new lines before the matched line
    ''' </summary>
    BeforeFindLine = 2

    ''' <summary>
    ''' Adds the new lines after the matched line
    ''' </summary>
    AfterFindLine = 3

    ''' <summary>
    ''' Replaces all matching lines
    ''' </summary>
    ReplaceLine = 4

End Enum
End Namespace
