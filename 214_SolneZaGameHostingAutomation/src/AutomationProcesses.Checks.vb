Imports System.IO
Imports SolneZa.TaskScheduler.ModuleApi
Imports Service = SolneZa.GameHosting.SDK.Objects.Service

Partial Public Class AutomationProcesses

    ''' <summary>Ends the job when the step has been cancelled.</summary>
    Private Sub CheckForStop(ByVal service As Service)
        If Status = StepStatus.Canceled Then Throw New OperationCanceledException($"The task was cancelled before service {service.ServiceId} was changed.")
    End Sub

    ''' <summary>The job's dynamic values are processed with the service's own script utility from here on.</summary>
    Private Sub SetCurrentServiceObject(ByVal service As Service)
        CurrentScriptUtility = service.GetScriptUtility()
    End Sub

    ''' <summary>A create request without a game creates nothing; the task's log tells the customer so.</summary>
    Private Sub NotifyLegacyCustomerIfNeeded(ByVal createInfo As SolneZa.GameHosting.SDK.Automation.GameHostingCreateInfo)
        WriteLog(Resources.AutomationProcesses.Message_GameServiceNotFound)
    End Sub

    ''' <summary>
    ''' Links every file and folder of the game's files folder into the service's root instead of
    ''' copying them (games set to use symlinks); entries the service already has stay.
    ''' </summary>
    Private Sub CreateSymlink(ByVal sourceFolder As String, ByVal service As Service)
        Directory.CreateDirectory(service.RootDirectory)
        Dim isWindows As Boolean = _server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows
        For Each entry As String In Directory.GetFileSystemEntries(sourceFolder)
            Dim link As String = Path.Combine(service.RootDirectory, Path.GetFileName(entry))
            If File.Exists(link) OrElse Directory.Exists(link) Then Continue For
            Dim info As ProcessStartInfo = If(isWindows,
                New ProcessStartInfo("cmd", $"/c mklink {If(Directory.Exists(entry), "/D ", String.Empty)}""{link}"" ""{entry}"""),
                New ProcessStartInfo("ln", $"-s ""{entry}"" ""{link}"""))
            info.UseShellExecute = False
            info.CreateNoWindow = True
            Using linkProcess As Process = Process.Start(info)
                linkProcess.WaitForExit()
                If linkProcess.ExitCode <> 0 Then Throw New IOException($"Unable to link {entry} into {service.RootDirectory}.")
            End Using
        Next
    End Sub

End Class
