Imports System.IO
Imports SolneZa.SDK.Database

Namespace Global.SolneZa.ServiceLauncherInterface
    ''' <summary>
    ''' The per-user launcher that the service manager reaches by remoting (tcp://localhost:&lt;port in
    ''' Launcher.info&gt;): it starts the services' processes as its own user, keeps their standard
    ''' input for console commands and writes their output to console.log when asked.
    ''' </summary>
    Public Class ServiceLauncher
        Inherits MarshalByRefObject

        Private ReadOnly _processes As New Dictionary(Of Integer, Process)

        Public Overrides Function InitializeLifetimeService() As Object
            Return Nothing
        End Function

        Public Sub Ping()
        End Sub

        ''' <summary>
        ''' The number of started services whose process still runs.
        ''' </summary>
        Public Function GetRunningCount() As Integer
            SyncLock _processes
                Return _processes.Values.Where(Function(p) Not p.HasExited).Count()
            End SyncLock
        End Function

        ''' <summary>
        ''' Starts a service from the XML the controller sends: ProcessStarter, StartUpParameters and
        ''' ServicePath (Linux) or CommandLine and StartingDir (Windows). Returns XML with the new
        ''' process id as PID and StartingPID.
        ''' </summary>
        Public Function StartService(serviceId As Integer, serviceInfo As String) As String
            Dim info As New XmlField(serviceInfo)
            Dim p As New Process()
            If info.HasValue("ProcessStarter") Then
                p.StartInfo.FileName = CStr(info("ProcessStarter"))
                p.StartInfo.Arguments = CStr(info.GetValue("StartUpParameters", String.Empty))
                p.StartInfo.WorkingDirectory = CStr(info.GetValue("ServicePath", String.Empty))
            Else
                p.StartInfo.FileName = CStr(info("CommandLine"))
                p.StartInfo.WorkingDirectory = CStr(info.GetValue("StartingDir", String.Empty))
            End If
            p.StartInfo.UseShellExecute = False
            p.StartInfo.RedirectStandardInput = True

            Dim consoleLog As String = Nothing
            If CBool(info.GetValue("ConsoleLogEnabled", False)) Then
                consoleLog = Path.Combine(p.StartInfo.WorkingDirectory, "console.log")
                File.WriteAllText(consoleLog, String.Empty)
                p.StartInfo.RedirectStandardOutput = True
                p.StartInfo.RedirectStandardError = True
                Dim appendLine As DataReceivedEventHandler = Sub(sender, e)
                                                                 If e.Data Is Nothing Then Return
                                                                 SyncLock p
                                                                     File.AppendAllText(consoleLog, e.Data & Environment.NewLine)
                                                                 End SyncLock
                                                             End Sub
                AddHandler p.OutputDataReceived, appendLine
                AddHandler p.ErrorDataReceived, appendLine
            End If

            p.Start()
            If consoleLog IsNot Nothing Then
                p.BeginOutputReadLine()
                p.BeginErrorReadLine()
            End If
            SyncLock _processes
                _processes(serviceId) = p
            End SyncLock

            Dim result As New XmlField()
            result("PID") = p.Id
            result("StartingPID") = p.Id
            Return result.ToString()
        End Function

        ''' <summary>
        ''' Writes one line to the service's standard input. "-INT" and "-SIGINT" send that signal
        ''' with kill instead, and "#STOP SIGNAL#" asks the process to close its main window.
        ''' </summary>
        Public Sub WriteCommand(serviceId As Integer, command As String)
            Dim p As Process
            SyncLock _processes
                If Not _processes.ContainsKey(serviceId) Then Throw New InvalidOperationException(String.Format("Service {0} was not started by this launcher.", serviceId))
                p = _processes(serviceId)
            End SyncLock
            If p.HasExited Then Throw New InvalidOperationException(String.Format("Service {0} is not running.", serviceId))

            Select Case command
                Case "-INT", "-SIGINT"
                    Process.Start("kill", String.Format("{0} {1}", command, p.Id)).WaitForExit()
                Case "#STOP SIGNAL#"
                    p.CloseMainWindow()
                Case Else
                    p.StandardInput.WriteLine(command)
                    p.StandardInput.Flush()
            End Select
        End Sub

        Public Function StartProcess(workDir As String, exe As String) As Integer
            Return StartProcess(workDir, exe, String.Empty)
        End Function

        ''' <summary>
        ''' Runs a program as the launcher's user and returns its process id.
        ''' </summary>
        Public Function StartProcess(workDir As String, exe As String, cmdLine As String, Optional environmentVars As Dictionary(Of String, String) = Nothing) As Integer
            Dim startInfo As New ProcessStartInfo(exe, cmdLine) With {.WorkingDirectory = workDir, .UseShellExecute = False}
            If environmentVars IsNot Nothing Then
                For Each variable As KeyValuePair(Of String, String) In environmentVars
                    startInfo.EnvironmentVariables(variable.Key) = variable.Value
                Next
            End If
            Using p As Process = Process.Start(startInfo)
                Return p.Id
            End Using
        End Function

        Public Function ShowMainWindow(serviceId As Integer) As Boolean
            Return SetMainWindow(serviceId, 5)
        End Function

        Public Function HideMainWindow(serviceId As Integer) As Boolean
            Return SetMainWindow(serviceId, 0)
        End Function

        ''' <summary>
        ''' Only a process with a window (Windows) can be shown or hidden; anything else gives False.
        ''' </summary>
        Private Function SetMainWindow(serviceId As Integer, command As Integer) As Boolean
            Try
                SyncLock _processes
                    If Not _processes.ContainsKey(serviceId) OrElse _processes(serviceId).HasExited Then Return False
                    Return Global.SolneZa.ServiceManLib.Win32Api.ShowWindow(_processes(serviceId).MainWindowHandle, command)
                End SyncLock
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class
End Namespace
