Imports System.IO
Imports System.Threading
Imports SolneZa.Interfaces.Logging

Namespace Logging
    ''' <summary>
    ''' LogManager's provider when the LogProvider setting names none: each entry is one line
    ''' "time [source: ]data" in the file &lt;LogPath&gt;/&lt;logName&gt;.log.
    ''' </summary>
    Public Class FileLogProvider
        Implements ILogProvider

        Private Shared ReadOnly WriteLock As New Object
        Private _logPath As String
        Private _writeError As ILogProvider.WriteErrorCallBack

        Public WriteOnly Property WriteErrorNotification As ILogProvider.WriteErrorCallBack Implements ILogProvider.WriteErrorNotification
            Set(value As ILogProvider.WriteErrorCallBack)
                _writeError = value
            End Set
        End Property

        Public Sub Initialize(configuration As LogConfiguration) Implements ILogProvider.Initialize
            _logPath = configuration.LogPath
        End Sub

        Public Sub WriteToLog(source As String, data As String, append As Boolean, logType As LogType, logName As String) Implements ILogProvider.WriteToLog
            Dim logFile As String = Path.Combine(_logPath, logName & ".log")
            Try
                Dim line As String = String.Format("{0:yyyy-MM-dd HH:mm:ss} {1}{2}{3}", DateTime.Now, source, If(String.IsNullOrEmpty(source), String.Empty, ": "), data) & Environment.NewLine
                SyncLock WriteLock
                    Directory.CreateDirectory(Path.GetDirectoryName(logFile))
                    If append Then File.AppendAllText(logFile, line) Else File.WriteAllText(logFile, line)
                End SyncLock
            Catch ex As Exception
                If _writeError IsNot Nothing Then _writeError(logFile, ex)
            End Try
        End Sub

        Public Sub WriteToLogAsync(source As String, data As String, append As Boolean, logType As LogType, logName As String) Implements ILogProvider.WriteToLogAsync
            ThreadPool.QueueUserWorkItem(Sub(state) WriteToLog(source, data, append, logType, logName))
        End Sub
    End Class
End Namespace
