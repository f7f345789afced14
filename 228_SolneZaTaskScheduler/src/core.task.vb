' Runs one scheduled task through its steps on a thread-pool thread. RunTask loads the task, asks
' modules whether it may go ahead, rebuilds missing steps from the recurring template, then hands
' the first runnable step either to local processing or to the remote server that owns it. Step
' results come back through HandleStepResponse, which applies retry rules, tracks the task's last
' step and, once that step settles, writes the final task status and schedules the next recurring
' run. The fields carry state between these calls, so RunTask must set the task id and module
' process list before HandleStepResponse is used. In this file the shared TaskThreads table is
' only changed under its own lock.
Imports System.Threading
Imports SolneZa.SDK.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Integration
Imports SolneZa.Interfaces.Logging
Imports SolneZa.TaskScheduler.SDK.Interfaces
Imports SolneZa.TaskScheduler.SDK.Objects
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Misc
Imports SolneZa.TaskScheduler.ModuleApi
Imports SolneZa.SDK.Web.References.ModuleApiGateway
Imports SolneZa.TaskScheduler.SDK

Partial Friend NotInheritable Class TaskExecutor
    ''' <summary>
    ''' Stays 1 until RunTask copies the task's owner into it; GetUserId exposes it.
    ''' </summary>
    Private _userID As Integer = 1
    Private _taskID As Integer = 0
    ''' <summary>
    ''' Despite its name, holds the StepId of the task's last step. RunTask sets it from the ordered
    ''' step list and HandleStepResponse refreshes it, and a result on this step is what settles the
    ''' task status.
    ''' </summary>
    Private _parentStepID As Integer = 0
    ''' <summary>
    ''' Used here only by CancelTaskRun, which needs it to be set and clears it after cancelling.
    ''' </summary>
    Private _step As SolneZa.TaskScheduler.SDK.Interfaces.IStepRemoteControl
    ''' <summary>
    ''' Set when RunTask ends with an unhandled exception.
    ''' </summary>
    Private _bCriticalError As Boolean = False
    ''' <summary>
    ''' True once the last step has a result other than Retry, and False after a tolerated step
    ''' error. IsExecuting reports it, and RunTask uses it to choose between dropping the thread
    ''' entry and requeueing.
    ''' </summary>
    Private _bTaskOK As Boolean = False
    ''' <summary>
    ''' Loaded at the start of each RunTask. HandleStepResponse looks up a step's failure action
    ''' here, so it depends on RunTask having run first.
    ''' </summary>
    Private _moduleProcesses As ObjectList = Nothing

    ''' <summary>
    ''' Saves the status before touching the recurring template, so the template copies a stored
    ''' result. A failed save throws and skips rescheduling.
    ''' </summary>
    Private Sub UpdateTaskWithStatus(ByVal targetTask As SolneZa.TaskScheduler.SDK.Objects.Task, ByVal status As SolneZa.TaskScheduler.ModuleApi.TaskStatus)
        targetTask.Status = status
        If Not targetTask.Save Then Throw New Exception(String.Format(My.Resources.ERR_TASK_SAVE, targetTask.Name))
        RescheduleRecurringTask(targetTask)
    End Sub

    ''' <summary>
    ''' Only tasks created from a recurring template are handled. The GUID check keeps a template
    ''' that matches by id but did not generate this task from being updated or advanced.
    ''' </summary>
    Friend Shared Sub RescheduleRecurringTask(ByVal finishedTask As SolneZa.TaskScheduler.SDK.Objects.Task)
        If finishedTask.RecurringTaskId > 0 Then
            Dim recurring As New RecurringTask
            recurring.RecurringTaskId = finishedTask.RecurringTaskId
            If recurring.Find AndAlso Not recurring.RecurringTaskGuid Is Nothing AndAlso Not finishedTask.RecurringTaskGuid Is Nothing AndAlso finishedTask.RecurringTaskGuid = recurring.RecurringTaskGuid Then ' make sure the recurring tasks is the one generating this task
                recurring.LastStatus = finishedTask.Status
                recurring.LastRunTimeUtc = finishedTask.LastRunTimeUtc
                recurring.Save()

                ' Reloads the template by id after saving, so ScheduleNextTask starts from the
                ' freshly loaded record.
                recurring = New RecurringTask(recurring.RecurringTaskId)

                recurring.ScheduleNextTask()

                LogManager.WriteDebug(My.Resources.LOG_STATUS_UPDATE, finishedTask.TaskId, recurring.Name)
                LogManager.WriteDebug(My.Resources.LOG_STATUS_UPDATE, finishedTask.TaskId, recurring.NextRunTime)
            Else
                ' Covers a failed Find and a missing or different GUID; only a debug entry is
                ' written and nothing is scheduled.
                LogManager.WriteDebug(My.Resources.LOG_STATUS_UPDATE_ERROR, finishedTask.TaskId, finishedTask.RecurringTaskId, finishedTask.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Error test below uses the reported status. The last-step branch uses the step's stored
    ''' status after retry handling.
    ''' </summary>
    Public Sub HandleStepResponse(ByVal stepId As Integer, ByVal response As SolneZa.TaskScheduler.ModuleApi.StepResponse, ByVal status As SolneZa.TaskScheduler.ModuleApi.StepStatus)
        Dim currentStep As New TaskStep(Me._taskID, stepId)

        currentStep.Status = status
        currentStep.ReturnValue = response.ReturnValue
        'Retries
        If currentStep.Status = StepStatus.Canceled AndAlso currentStep.MaxRetries > currentStep.RetryCount Then
            currentStep.RetryCount = currentStep.RetryCount + 1
            currentStep.Status = StepStatus.Retry 'set back to queue to try again
        End If
        currentStep.Save()

        ' When the last step reports, the step list is reread and the last StepId taken again, so
        ' the settling check uses the list as it now stands.
        Select Case currentStep.StepId
            Case Me._parentStepID
                Dim steps As ObjectList = TaskStep.GetTaskSteps(currentStep.TaskId)
                Me._parentStepID = CType(steps.Item(steps.Count - 1), TaskStep).StepId
        End Select

        Dim stepProcess As ModuleProcess = CType(_moduleProcesses.FindByKey(currentStep.ModuleId, currentStep.ProcessId), ModuleProcess)

        ' A tolerated failure (NextStep) on a step that is not last only clears the task-OK flag;
        ' the task status is left alone.
        If status = StepStatus.[Error] AndAlso Me._parentStepID <> currentStep.StepId AndAlso stepProcess.OnFailureAction = StepActions.NextStep Then
            Me._bTaskOK = False
        Else
            Select Case currentStep.StepId
                Case Me._parentStepID
                    ' A step turned into Retry above is not finished, so the task stays open for
                    ' another attempt.
                    If currentStep.Status <> StepStatus.Retry Then
                        Me._bTaskOK = True
                        'Update the task status
                        Dim parentTask As New SolneZa.TaskScheduler.SDK.Objects.Task(Me._taskID)
                        ' Canceled reaches this point only when retries are used up; any other
                        ' status, Error included, ends the task as TaskError.
                        Select Case currentStep.Status
                            Case StepStatus.Completed
                                UpdateTaskWithStatus(parentTask, SolneZa.TaskScheduler.ModuleApi.TaskStatus.Completed)
                            Case StepStatus.Canceled
                                UpdateTaskWithStatus(parentTask, SolneZa.TaskScheduler.ModuleApi.TaskStatus.Canceled)

                            Case Else
                                UpdateTaskWithStatus(parentTask, SolneZa.TaskScheduler.ModuleApi.TaskStatus.TaskError)
                        End Select
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Passes the current task id as the work item state; RunTask reads it back through CInt.
    ''' </summary>
    Public Sub QueueTaskRun()
        ThreadPool.QueueUserWorkItem(AddressOf RunTask, Me._taskID)
    End Sub

    ''' <summary>
    ''' Throws when no step control is held. Because _step is cleared afterwards, a second call also
    ''' throws.
    ''' </summary>
    Public Sub CancelTaskRun()
        If _step Is Nothing Then
            Throw New Exception(My.Resources.ERR_TASK_NUL_CONTROL)
        End If
        If Utility.IsDebugEnabled() Then
            LogManager.Write(String.Format(My.Resources.MEM_MANAGEMENT, Me._taskID, SolneZa.SDK.Misc.FileSystem.GetFileSizeFromBytes(Diagnostics.Process.GetCurrentProcess().WorkingSet64)), LogType.Debug)
        End If
        _step.Cancel()
        _step = Nothing
    End Sub

    ''' <summary>
    ''' Handles at most one step per call: the loop exits after the first step it hands off, locally
    ''' or remotely, and later steps need further calls.
    ''' </summary>
    Public Sub RunTask(ByVal taskState As Object)
        Dim connectionNeedsClosing As Boolean = False
        Try
            ' True only when this call opened the thread's connection; the Finally block checks it
            ' so a connection opened elsewhere is not closed.
            connectionNeedsClosing = DatabaseManager.CreateDatabaseManagerForThread()

            _moduleProcesses = ModuleProcess.GetModuleProcesses
            Dim taskID As Integer = CInt(taskState)
            Dim currentTask As New SolneZa.TaskScheduler.SDK.Objects.Task(taskID)

            ' A disabled task returns before any field is set, so the executor state is untouched.
            If Not currentTask.Enabled Then
                Return
            End If

            Me._taskID = currentTask.TaskId
            Me._userID = currentTask.UserId

            Dim processStepsResponses = currentTask.ExecuteModuleCommand("CanProcessTaskStep", currentTask.Source, currentTask.SourceId, currentTask.TaskId)
            ' If any module answers ReturnFalse, the task is skipped and its thread entry
            ' dropped, so it can be picked up again later.
            If processStepsResponses.FindAll(Function(resp) resp.ReturnStatus = ReturnStatus.ReturnFalse).Count > 0 Then ' no one knows about it
                SyncLock SolneZa.TaskScheduler.Service.Instance.TaskThreads
                    If SolneZa.TaskScheduler.Service.Instance.TaskThreads.ContainsKey(currentTask.TaskId) Then
                        SolneZa.TaskScheduler.Service.Instance.TaskThreads.Remove(currentTask.TaskId)
                        LogManager.WriteDebug(My.Resources.LOG_TASK_SKIP_PRELIM, taskID)
                    End If
                End SyncLock
                Return
            End If

            'get the steps associated with this task

            Dim steps As ObjectList = TaskStep.GetTaskSteps(currentTask.TaskId)
            If steps.Count = 0 And currentTask.RecurringTaskId > 0 Then ' only run this code if necessary
                'check if steps were added at a latter time (and we have a recurringtask reference)
                Dim rt As New RecurringTask()
                rt.RecurringTaskId = currentTask.RecurringTaskId
                If rt.Find Then
                    ' One TaskStep is made for each server id of each recurring step, in order.
                    ' Example: two recurring steps on two servers each give four task steps.
                    ' Follow-up actions and retry limits come from the module process definition.
                    For Each sourceStep As RecurringStep In rt.Steps
                        Dim stepProcess = New ModuleProcess(sourceStep.ModuleId, sourceStep.ProcessId)

                        Dim serverIds = sourceStep.GetServerIds
                        For Each serverId In serverIds
                            Dim step_ As New TaskStep
                            step_.TaskId = currentTask.TaskId
                            step_.ServerId = serverId
                            step_.ModuleId = sourceStep.ModuleId
                            step_.ProcessId = sourceStep.ProcessId
                            step_.Status = StepStatus.NotExecuted
                            step_.Name = sourceStep.ProcessName
                            ' CreatedBy is copied only when positive; otherwise the step keeps its
                            ' default.
                            If rt.CreatedBy > 0 Then
                                step_.CreatedBy = rt.CreatedBy
                            End If
                            step_.OnSuccessAction = stepProcess.OnSuccessAction
                            step_.OnFailureAction = stepProcess.OnFailureAction
                            step_.MaxRetries = stepProcess.MaxRetries
                            step_.RetryInterval = stepProcess.RetryInterval
                            step_.RetryCount = 0
                            step_.Arguments = sourceStep.Arguments
                            ' A failed key generation or save throws to the outer handler; steps
                            ' saved earlier in the loop stay stored.
                            If Not step_.GenerateKey Then
                                Throw New Exception(My.Resources.ERR_TASK_STEP_REGEN)
                            End If
                            If Not step_.Save() Then
                                Throw New Exception(My.Resources.ERR_TASK_STEP_SAVE)
                            End If
                            steps.Add(step_)
                        Next
                    Next

                End If
            End If
            ' With no steps even after the rebuild, the task is deleted instead of run.
            If steps.Count = 0 Then
                currentTask.Delete()
                Return
            End If

            ' Set only on the first run; later values come from HandleStepResponse.
            If (Me._parentStepID = 0) Then Me._parentStepID = CType(steps.Item(steps.Count - 1), TaskStep).StepId

            ' CurrentStepId is used as a 1-based position, not a StepId: 3 starts the loop at
            ' index 2, and 0 starts at the first step.
            For x As Integer = CType(IIf(currentTask.CurrentStepId > 0, currentTask.CurrentStepId - 1, 0), Integer) To steps.Count - 1

                Dim step_ As TaskStep = CType(steps.Item(x), TaskStep)
                ' A step with no server is reloaded first; if it still has none, it takes the
                ' task's server.
                If step_.ServerId = 0 Then
                    step_.Find()
                    LogManager.WriteDebug(My.Resources.LOG_TASK_NULLSERVER, currentTask.TaskId, step_.StepId, step_.ServerId)
                End If
                If step_.ServerId = 0 Then step_.ServerId = currentTask.ServerId

                Dim run As Boolean = False
                Select Case step_.Status
                    Case StepStatus.Completed, StepStatus.Executing
                        run = False
                    Case StepStatus.NotExecuted
                        run = True
                    Case StepStatus.Canceled
                    Case StepStatus.Retry

                        ' Saving here also stores any server id filled in above before the step is
                        ' rerun.
                        step_.Save()

                        run = True
                    Case StepStatus.[Error] ' failure :(
                        ' QuitTaskError marks the task as failed and QuitTaskSuccess marks it as successful.
                        ' Both end the run, and the Finally block still closes the thread's
                        ' connection.
                        Select Case step_.OnFailureAction
                            Case StepActions.NextStep
                                run = False
                            Case StepActions.QuitTaskError
                                UpdateTaskWithStatus(currentTask, SolneZa.TaskScheduler.ModuleApi.TaskStatus.TaskError)
                                SyncLock SolneZa.TaskScheduler.Service.Instance.TaskThreads
                                    'Remove if a thread reference exist
                                    SolneZa.TaskScheduler.Service.Instance.TaskThreads.Remove(Me._taskID)
                                End SyncLock

                                Exit Sub
                            Case StepActions.QuitTaskSuccess
                                UpdateTaskWithStatus(currentTask, SolneZa.TaskScheduler.ModuleApi.TaskStatus.Completed)
                                SyncLock SolneZa.TaskScheduler.Service.Instance.TaskThreads
                                    'Remove if a thread reference exist
                                    SolneZa.TaskScheduler.Service.Instance.TaskThreads.Remove(Me._taskID)
                                End SyncLock

                                Exit Sub
                        End Select
                End Select
                If run Then
                    ' Runs locally when the step names this server, or a cached server whose
                    ' RealServerId points to this server.
                    If step_.ServerId = SolneZa.SDK.MonitorConfiguration.ThisServerId OrElse SolneZa.SDK.Objects.Server.GetServerFromCache(step_.ServerId).RealServerId = SolneZa.SDK.MonitorConfiguration.ThisServerId Then

                        Dim prevStep As TaskStep = Nothing
                        ' The first step gets no previous step.
                        If x > 0 Then
                            prevStep = CType(steps.Item(x - 1), TaskStep)
                        End If
                        ProcessStep(currentTask, steps.Count, step_, prevStep, 0)
                        Exit For

                    Else
                        Try
                            ' status can be working if we are restarting this task we cannot wait on the LongTask response since that will be cancelled at shutdown (Too long to wait for)
                            Dim remoteResponse = New SolneZa.SDK.Web.References.ModuleApiGateway.CommandResponse()
                            Dim remoteServer = SolneZa.SDK.Objects.Server.GetServerFromCache(step_.ServerId)
                            LogManager.WriteDebug(My.Resources.LOG_TASK_SERVER_CMD, currentTask.TaskId, step_.StepId, step_.ServerId)
                            remoteServer.ModuleApiGateway.ExecuteModuleCommand("tsProcessRemoteStep", currentTask.TaskId, remoteResponse) ' call into the remote module
                            ' Success needs an empty serialized exception and a Boolean True
                            ' response; any other shape counts as a failure and is thrown.
                            If String.IsNullOrEmpty(remoteResponse.SerializedException) AndAlso TypeOf remoteResponse.Response Is Boolean AndAlso CType(remoteResponse.Response, Boolean) Then
                                ' response is true
                                SyncLock SolneZa.TaskScheduler.Service.Instance.TaskThreads
                                    'Remove if a thread reference exist
                                    SolneZa.TaskScheduler.Service.Instance.TaskThreads.Remove(Me._taskID)
                                End SyncLock

                            Else
                                Dim stepException As Exception = Nothing
                                If Not String.IsNullOrEmpty(remoteResponse.SerializedException) Then
                                    stepException = New Exception(remoteResponse.SerializedException)
                                Else
                                    stepException = New Exception(String.Format(My.Resources.ERR_TASK_REMOTE_STEP, remoteServer.Name))
                                End If
                                Throw stepException
                            End If

                        Catch ex As Exception
                            ' The failure is logged on the step and reported as Error, so
                            ' HandleStepResponse decides the task outcome before the branch below.
                            step_.AppendToLog(ex.ToString(), -1S, False)
                            step_.Save()
                            HandleStepResponse(step_.StepId, Nothing, StepStatus.[Error])

                            ' True when the failed step was the last one, since HandleStepResponse
                            ' then marks the task as TaskError. The thread entry is dropped then;
                            ' otherwise RunTask is queued again.
                            If IsExecuting() Then
                                SyncLock SolneZa.TaskScheduler.Service.Instance.TaskThreads
                                    'Remove if a thread reference exist
                                    SolneZa.TaskScheduler.Service.Instance.TaskThreads.Remove(currentTask.TaskId)
                                End SyncLock

                            Else
                                QueueTaskRun()
                            End If
                        End Try
                        Exit For
                    End If

                End If
            Next

        Catch ex As Exception
            ' The exception is logged and not rethrown, so the thread-pool work item ends
            ' normally.
            Me._bCriticalError = True
            LogManager.WriteError(ex)
        Finally
            If connectionNeedsClosing Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Sub

#Region " State "

    Public Function GetUserId() As Integer
        Return Me._userID
    End Function

    ''' <summary>
    ''' Returns the last step's id, not the step now running.
    ''' </summary>
    Public Function GetCurrentStepId() As Integer
        Return Me._parentStepID
    End Function

    ''' <summary>
    ''' Reports whether the last step has settled.
    ''' </summary>
    Public Function IsExecuting() As Boolean
        Return Me._bTaskOK
    End Function

#End Region
End Class
