Imports System.IO

Partial Public Class Utility

    ''' <summary>
    ''' Program files whose .config files hold the app settings of the monitor service and of the
    ''' service manager, and the service manager's pid file; all in the AppSettings("ConfigPath")
    ''' folder (220 ServerUtilities reads and writes them).
    ''' </summary>
    Public Const MonitorConfigFile As String = "SolneZa-MonitorService.exe"
    Public Const MonitorHelperConfigFile As String = "Monitor.exe"
    Public Const MonitorHelperPidFile As String = "TcaMonitor.pid"

    ''' <summary>
    ''' Format of an affinity mask handed to taskset.
    ''' </summary>
    Public Const HexFormat As String = "X"

    ''' <summary>
    ''' The settings folder of the given name under AppSettings("ConfigPath"), created when absent.
    ''' </summary>
    Public Shared Function GetSettingsPath(name As String) As String
        Dim settingsPath As String = Path.GetFullPath(Path.Combine(AppSettings.Get("ConfigPath"), name))
        If Not Directory.Exists(settingsPath) Then Directory.CreateDirectory(settingsPath)
        Return settingsPath
    End Function

End Class
