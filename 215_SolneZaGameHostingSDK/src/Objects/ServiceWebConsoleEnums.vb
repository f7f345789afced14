Namespace Objects
''' <summary>
''' Determines the web console input source on the management interface
''' </summary>
Public Enum WebConsoleInputSource

    ''' <summary>
    ''' Use service RCon settings and address for sending commands
    ''' </summary>
    [RCon] = 0

    ''' <summary>
    ''' Use custom Console class for writing commands
    ''' </summary>
    ConsoleCommands = 1

    ''' <summary>
    ''' Hides the command line input box on the management interface
    ''' </summary>
    None = 2
End Enum

''' <summary>
''' Determines the web console message source on the management interface
''' </summary>
Public Enum WebConsoleOutputSource

    ''' <summary>
    ''' Shows the server logs
    ''' </summary>
    LogFile = 0

    ''' <summary>
    ''' Shows the process console output
    ''' </summary>
    ConsoleOutput = 1

    ''' <summary>
    ''' Shows the wrapper windows messages
    ''' </summary>
    Wrapper = 2
End Enum
End Namespace
