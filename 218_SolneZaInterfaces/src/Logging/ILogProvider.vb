Namespace Logging

    ''' <summary>
    '''     An interface meant to be implemented by all log providers.
    ''' </summary>
    Public Interface ILogProvider
        ''' <summary>
        ''' The callback receives the log location and the exception, not the text that failed to be
        ''' written.
        ''' </summary>
        Delegate Sub WriteErrorCallBack(ByVal logLocation As String, ByVal ex As Exception)
        ''' <summary>
        ''' Write-only, so this interface lets callers set the callback but never read back which
        ''' one is set.
        ''' </summary>
        WriteOnly Property WriteErrorNotification As WriteErrorCallBack

        ''' <summary>
        '''     Sets the log provider configuration options.
        ''' </summary>
        Sub Initialize(ByVal configuration As LogConfiguration)

        ''' <summary>
        '''     Writes the provided string to the log file in the specified configuration.
        ''' </summary>
        ''' <param name="source">The source of the log entry.</param>
        ''' <param name="data">The data to be written to the log file.</param>
        ''' <param name="append">Specify true to append data to the log; false to overwrite.</param>
        ''' <param name="logType">The type of the log.</param>
        ''' <param name="logName">The name of the log file.</param>
        Sub WriteToLog(ByVal source As String, ByVal data As String, ByVal append As Boolean, ByVal logType As LogType,
                       ByVal logName As String)

        ''' <summary>
        '''     Writes the provided string to the log file in the specified configuration.
        ''' </summary>
        ''' <param name="source">The source of the log entry.</param>
        ''' <param name="data">The data to be written to the log file.</param>
        ''' <param name="append">Specify true to append data to the log; false to overwrite.</param>
        ''' <param name="logType">The type of the log.</param>
        ''' <param name="logName">The name of the log file.</param>
        Sub WriteToLogAsync(ByVal source As String, ByVal data As String, ByVal append As Boolean, ByVal logType As LogType,
                            ByVal logName As String)

    End Interface

    ''' <summary>
    '''     The configuration options of a log provider.
    ''' </summary>
    Public Structure LogConfiguration
        ''' <summary>
        '''     The path where the logs are written.
        ''' </summary>
        Public LogPath As String
    End Structure

    ''' <summary>
    '''     The type of a log entry.
    ''' </summary>
    Public Enum LogType
        ''' <summary>
        ''' Other is 0, so an unset LogType is Other. The numbers are explicit, so reordering
        ''' members would not change stored values, but renumbering would.
        ''' </summary>
        Other = 0
        Console = 1
        Information = 2
        Security = 3
        [Error] = 4
        Debug = 5
        Login = 6
        InvalidLogin = 7
        UserActivity = 8
        Api = 9
        Mail = 10
        Delete = 11
        Detach = 12
        UnhandledException = 13
        Warning = 14
        Remote = 15
        Database = 16
        System = 17
        SDK = 18
    End Enum

End Namespace
