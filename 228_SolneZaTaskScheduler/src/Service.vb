Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Proxies
Imports SolneZa.TaskScheduler.ModuleApi
Imports SolneZa.TaskScheduler.SDK.Interfaces
Imports SolneZa.TaskScheduler.SDK.Objects

''' <summary>
''' The task scheduler component of the monitor (MonitorComponent "SolneZa.TaskScheduler.Service").
''' It polls the database for this server's due tasks and runs each one through a TaskExecutor,
''' one step at a time. It also answers the module commands that other servers and the control
''' panel send through the module API gateway: StartTask, CancelTask, ProcessQueuedTasks and
''' tsProcessRemoteStep (a step of another server's task that runs here), and the command that a
''' step's controller runs when the step ends.
''' </summary>
Public Class Service
    Implements IMonitorService

    Friend Const StepCompletedCommandName As String = "tsStepCompleted"
    Private Const PollInterval As Double = 10000

    Private Shared _instance As Service
    Private ReadOnly _taskThreads As New Dictionary(Of Integer, TaskExecutor)
    Private ReadOnly _commands As New List(Of CommandProxy)
    Private _status As ServiceStatus = ServiceStatus.Stopped
    Private WithEvents _pollTimer As Timers.Timer

    Public Sub New()
        _instance = Me
    End Sub

    Friend Shared ReadOnly Property Instance As Service
        Get
            Return _instance
        End Get
    End Property

    ''' <summary>The executors of the tasks that run on this server, by task id.</summary>
    Friend ReadOnly Property TaskThreads As Dictionary(Of Integer, TaskExecutor)
        Get
            Return _taskThreads
        End Get
    End Property

    Public ReadOnly Property ConfigurationKey As String Implements IMonitorService.ConfigurationKey
        Get
            Return "TaskScheduler"
        End Get
    End Property

    Public ReadOnly Property Status As ServiceStatus Implements IMonitorService.Status
        Get
            Return _status
        End Get
    End Property

    Public Sub Initialize(ParamArray args() As Object) Implements IMonitorService.Initialize
    End Sub

    Public Sub Start() Implements IMonitorService.Start
        Try
            RegisterCommand("StartTask", AddressOf StartTaskCommand)
            RegisterCommand("CancelTask", AddressOf CancelTaskCommand)
            RegisterCommand("ProcessQueuedTasks", AddressOf ProcessQueuedTasksCommand)
            RegisterCommand("tsProcessRemoteStep", AddressOf StartTaskCommand)
            RegisterCommand(StepCompletedCommandName, AddressOf StepCompletedCommand)

            _pollTimer = New Timers.Timer(PollInterval) With {.AutoReset = True}
            _pollTimer.Start()
            _status = ServiceStatus.Running
            Threading.ThreadPool.QueueUserWorkItem(Sub(state) ProcessQueuedTasks())
        Catch ex As Exception
            _status = ServiceStatus.StartError
            LogManager.WriteError(ex)
        End Try
    End Sub

    Public Sub [Stop]() Implements IMonitorService.Stop
        If _pollTimer IsNot Nothing Then _pollTimer.Stop()
        For Each command As CommandProxy In _commands
            AppDomainManager.UnregisterProxyCommand(command.CommandName)
        Next
        _commands.Clear()
        _status = ServiceStatus.Stopped
    End Sub

    Public Sub Pause() Implements IMonitorService.Pause
        If _pollTimer IsNot Nothing Then _pollTimer.Stop()
        _status = ServiceStatus.Paused
    End Sub

    Public Sub [Resume]() Implements IMonitorService.Resume
        If _pollTimer IsNot Nothing Then _pollTimer.Start()
        _status = ServiceStatus.Running
    End Sub

    Public Sub Restart() Implements IMonitorService.Restart
        [Stop]()
        Start()
    End Sub

    Private Sub RegisterCommand(ByVal name As String, ByVal handler As CommandProxy.CommandDelegate)
        Dim command As New CommandProxy(handler) With {.CommandName = name, .KeepAlive = True, .NeverDie = True}
        AppDomainManager.RegisterProxyCommand(command)
        _commands.Add(command)
    End Sub

    Private Sub PollTimer_Elapsed(sender As Object, e As Timers.ElapsedEventArgs) Handles _pollTimer.Elapsed
        ProcessQueuedTasks()
    End Sub

    ''' <summary>Queues every enabled task of this server whose scheduled time has come.</summary>
    Private Sub ProcessQueuedTasks()
        Dim connectionNeedsClosing As Boolean = False
        Try
            connectionNeedsClosing = DatabaseManager.CreateDatabaseManagerForThread()
            For Each pendingTask As SolneZa.TaskScheduler.SDK.Objects.Task In SolneZa.TaskScheduler.SDK.Objects.Task.GetPendingTasks(MonitorConfiguration.ThisServerId)
                If pendingTask.Enabled AndAlso pendingTask.ScheduledTimeUtc <= Date.UtcNow Then QueueTask(pendingTask.TaskId)
            Next
        Catch ex As Exception
            LogManager.WriteError(ex)
        Finally
            If connectionNeedsClosing Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Sub

    ''' <summary>Starts a run of the task unless one is already under way.</summary>
    Private Function QueueTask(ByVal taskId As Integer) As Boolean
        Dim executor As TaskExecutor
        SyncLock _taskThreads
            If _taskThreads.ContainsKey(taskId) Then Return False
            executor = New TaskExecutor(taskId)
            _taskThreads.Add(taskId, executor)
        End SyncLock
        executor.QueueTaskRun()
        Return True
    End Function

    Private Function StartTaskCommand(ByVal taskId As Object) As Object
        QueueTask(CInt(taskId))
        Return True
    End Function

    Private Function ProcessQueuedTasksCommand(ByVal args As Object) As Object
        ProcessQueuedTasks()
        Return True
    End Function

    ''' <summary>Cancels the running step of the task, or the task itself while it waits.</summary>
    Private Function CancelTaskCommand(ByVal taskId As Object) As Object
        Dim executor As TaskExecutor = Nothing
        SyncLock _taskThreads
            _taskThreads.TryGetValue(CInt(taskId), executor)
        End SyncLock
        If executor IsNot Nothing Then
            executor.CancelTaskRun()
        Else
            Dim connectionNeedsClosing As Boolean = DatabaseManager.CreateDatabaseManagerForThread()
            Try
                Dim waitingTask As New SolneZa.TaskScheduler.SDK.Objects.Task(CInt(taskId))
                waitingTask.Status = TaskStatus.Canceled
                waitingTask.Save()
            Finally
                If connectionNeedsClosing Then DatabaseManager.DisconnectThreadConnection()
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Run by a step's controller when the step ends ({controller, StepCompletedEventArgs}): the
    ''' step is settled, then the task goes on with its next step or leaves the running tasks.
    ''' </summary>
    Private Function StepCompletedCommand(ByVal args As Object) As Object
        Dim parameters As Object() = DirectCast(args, Object())
        Dim control As IStepRemoteControl = DirectCast(parameters(0), IStepRemoteControl)
        Dim e As StepCompletedEventArgs = DirectCast(parameters(1), StepCompletedEventArgs)
        Dim stepArguments As StepArguments = control.StepArguments

        Dim executor As TaskExecutor = Nothing
        SyncLock _taskThreads
            If Not _taskThreads.TryGetValue(stepArguments.TaskId, executor) Then Return False
        End SyncLock

        Dim connectionNeedsClosing As Boolean = DatabaseManager.CreateDatabaseManagerForThread()
        Try
            If e.Exception IsNot Nothing Then
                Dim failedStep As New TaskStep(stepArguments.TaskId, stepArguments.StepId)
                failedStep.AppendToLog(e.Exception.ToString(), -1S, False)
            End If
            executor.HandleStepResponse(stepArguments.StepId, e.Response, e.Status)
        Finally
            If connectionNeedsClosing Then DatabaseManager.DisconnectThreadConnection()
        End Try

        If executor.IsExecuting() Then
            SyncLock _taskThreads
                _taskThreads.Remove(stepArguments.TaskId)
            End SyncLock
        Else
            executor.QueueTaskRun()
        End If
        Return True
    End Function

End Class
