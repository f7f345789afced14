Imports System.IO
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.TaskScheduler.ModuleApi
Imports Service = SolneZa.GameHosting.SDK.Objects.Service

''' <summary>
''' Work on a service that several jobs share: its account, permissions and configuration on
''' the monitor, its game keys, its file watch and the steps it queues.
''' </summary>
Partial Public Class AutomationProcesses

    ''' <summary>Sets the permissions of the service's files for the account it runs as.</summary>
    Private Sub ApplyGamePermissions(ByVal service As Service)
        If Directory.Exists(service.RootDirectory) Then ConfigurePermissions(service.RootDirectory, service)
    End Sub

    ''' <summary>Has the monitor configure the service (configuration files, command line, firewall).</summary>
    Private Sub ConfigureService(ByVal service As Service)
        _server.GameHostingUtilitiesService.ConfigureService(service.ServiceId)
    End Sub

    ''' <summary>
    ''' Has the monitor set up the account the service runs as: the game's own account when
    ''' the game names one, otherwise the server's game account.
    ''' </summary>
    Private Sub ConfigureGameServerAccount(ByVal identity As GameIdentity, ByVal service As Service, ByVal createAccount As Boolean)
        If identity.RunAs = RunAs.GameUser AndAlso Not String.IsNullOrEmpty(identity.UserName) Then
            _server.GameHostingUtilitiesService.ConfigureCustomGameAccount(identity.UserName, identity.Password, service.RootDirectory)
        ElseIf createAccount Then
            _server.GameHostingUtilitiesService.ConfigureGameAccount()
        End If
    End Sub

    ''' <summary>Gives the service's game keys back to the game's key pool.</summary>
    Private Sub RemoveKeys(ByVal service As Service, ByVal game As Game)
        For Each key As GameKey In game.Keys
            If key.ServiceId = service.ServiceId Then
                key.ServiceId = 0
                key.Save()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Drops the forced workshop updates (process 21 steps with ForceUpdate, queued by the update
    ''' check) that still wait to run for the service on its server, which no longer holds it.
    ''' </summary>
    Private Sub RemoveForceUpdates(ByVal game As Game, ByVal service As Service)
        For Each pending As SolneZa.TaskScheduler.SDK.Objects.Task In SolneZa.TaskScheduler.SDK.Objects.Task.GetPendingTasks(service.ServerId)
            For Each queued As SolneZa.TaskScheduler.SDK.Objects.TaskStep In SolneZa.TaskScheduler.SDK.Objects.TaskStep.GetTaskSteps(pending.TaskId)
                If queued.ProcessId <> 21 OrElse queued.Status <> StepStatus.NotExecuted OrElse String.IsNullOrEmpty(queued.Arguments) Then Continue For
                Dim stepArguments As New SolneZa.SDK.Database.XmlField(queued.Arguments)
                If CBool(stepArguments.GetValue("ForceUpdate", False)) AndAlso CInt(stepArguments.GetValue("ServiceId", 0)) = service.ServiceId Then queued.Delete()
            Next
        Next
    End Sub

    ''' <summary>
    ''' Called before a workshop file is installed. Nothing in the source says which of the
    ''' service's arguments get in the way of that install, so the service is left as it is.
    ''' </summary>
    Private Sub RemoveProblemArguments(ByVal service As Service)
    End Sub

    ''' <summary>Waits (up to a minute) until a service that is stopping has stopped.</summary>
    Private Sub WaitForExit(ByVal service As Service)
        Dim watch = Stopwatch.StartNew()
        Do While service.Status.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Stopping AndAlso watch.Elapsed.TotalSeconds < 60
            Threading.Thread.Sleep(1000)
        Loop
    End Sub

    ''' <summary>Updates the service's Steam app in its own folder with the panel's Steam account.</summary>
    Private Sub UpdateAppIdServer(ByVal game As Game, ByVal service As Service)
        Dim steamPassword As String = SolneZa.SDK.Utility.GetDatabaseValue(DatabaseKey_SteamAccountPassword)
        If Not String.IsNullOrEmpty(steamPassword) Then steamPassword = SolneZa.SDK.Security.Encryption.DecryptString128Bit(steamPassword)
        Dim exitCode As Integer = DownloadSteamGameCmd(game, New List(Of String), ChildProcesses, 100S, True, SolneZa.SDK.Utility.GetDatabaseValue(DatabaseKey_SteamAccountUsername), steamPassword, String.Empty, service.RootDirectory, service, game.Steam.Validate)
        If exitCode <> 0 Then Throw New Exception(Resources.AutomationProcesses.Message_SteamDownloadFailed)
    End Sub

    ''' <summary>Adds a workshop step to this task, run on the service's server after the steps there.</summary>
    Private Sub QueueWorkshopStep(ByVal service As Service, ByVal stepInfo As StepInfo)
        Dim workshopStep As New SolneZa.TaskScheduler.SDK.Objects.TaskStep() With {
            .TaskId = Arguments.TaskId,
            .ModuleId = stepInfo.ModuleId,
            .ProcessId = stepInfo.ProcessId,
            .ServerId = If(stepInfo.ServerId > 0, stepInfo.ServerId, service.ServerId),
            .Name = stepInfo.DisplayName,
            .Arguments = stepInfo.Arguments}
        workshopStep.GenerateKey()
        workshopStep.Save()
    End Sub

    ''' <summary>Records the files that appear, change or go in the service's folder while the job runs.</summary>
    Private Sub AddAddedFileEvent(ByVal service As Service)
        knownFiles = New List(Of String)
        _fileWatcher = New FileSystemWatcher(service.RootDirectory) With {.IncludeSubdirectories = True, .InternalBufferSize = 32768}
        AddHandler _fileWatcher.Created, AddressOf FileCreated
        AddHandler _fileWatcher.Changed, AddressOf FileChanged
        AddHandler _fileWatcher.Deleted, AddressOf FileDeleted
        AddHandler _fileWatcher.Renamed, AddressOf FileRenamed
        _fileWatcher.EnableRaisingEvents = True
    End Sub

End Class

''' <summary>The Docker automation (loaded by name) that creates and reinstalls services run in containers.</summary>
Public Interface IDockerAutomation
    Sub Create(ByVal service As Service, ByVal createInfo As SolneZa.GameHosting.SDK.Automation.GameHostingCreateInfo, ByVal automation As StepBase)
    Sub Reinstall(ByVal originalService As Service, ByVal service As Service, ByVal reinstallInfo As SolneZa.GameHosting.SDK.Automation.GameHostingReinstallInfo, ByVal automation As StepBase)
End Interface
