Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.TaskScheduler.ModuleApi
Imports SolneZa.TaskScheduler.SDK
Imports SolneZa.TaskScheduler.SDK.Objects

''' <summary>
''' The step half of TaskExecutor: ProcessStep hands one step to its module process. The step's
''' StepController is made in the module's application domain; it creates the process class
''' (a StepBase) named by the step's module process and runs its Start, which dispatches on the
''' process's command. When the step ends, the controller runs the scheduler's step-completed
''' command (Service), which settles the step through HandleStepResponse.
''' </summary>
Partial Friend NotInheritable Class TaskExecutor

    Friend Sub New(ByVal taskId As Integer)
        _taskID = taskId
    End Sub

    Private Sub ProcessStep(ByVal currentTask As SolneZa.TaskScheduler.SDK.Objects.Task, ByVal totalSteps As Integer, ByVal currentStep As TaskStep, ByVal previousStep As TaskStep, ByVal delaySeconds As Integer)
        If delaySeconds > 0 Then Threading.Thread.Sleep(delaySeconds * 1000)

        Dim stepProcess As ModuleProcess = CType(_moduleProcesses.FindByKey(currentStep.ModuleId, currentStep.ProcessId), ModuleProcess)
        If stepProcess Is Nothing Then stepProcess = New ModuleProcess(currentStep.ModuleId, currentStep.ProcessId)

        Dim arguments As New StepArguments With {
            .ProcessClass = stepProcess.ProcessClass,
            .ModuleId = currentStep.ModuleId,
            .ProcessId = currentStep.ProcessId,
            .TaskId = currentTask.TaskId,
            .StepId = currentStep.StepId,
            .Command = stepProcess.Command,
            .Arguments = currentStep.Arguments,
            .TotalSteps = totalSteps,
            .RetryCount = currentStep.RetryCount,
            .MaxRetries = currentStep.MaxRetries,
            .TaskOwnerId = currentTask.UserId}
        If previousStep IsNot Nothing Then
            Dim previousProcess As ModuleProcess = CType(_moduleProcesses.FindByKey(previousStep.ModuleId, previousStep.ProcessId), ModuleProcess)
            If previousProcess IsNot Nothing Then arguments.PreviousCommand = previousProcess.Command
            arguments.PreviousCommandArguments = previousStep.Arguments
            arguments.PreviousStepResponse = previousStep.ReturnValue
            arguments.PreviousCommandStatus = previousStep.Status
        End If

        If currentTask.Status <> TaskStatus.Executing Then
            currentTask.Status = TaskStatus.Executing
            currentTask.LastRunTimeUtc = Date.UtcNow
            If Not currentTask.Save() Then Throw New Exception(String.Format(My.Resources.ERR_TASK_SAVE, currentTask.Name))
        End If
        currentStep.Status = StepStatus.Executing
        currentStep.Save()

        Dim controller As StepController = CType(AppDomainManager.CreateInstanceAndUnwrap(currentStep.ModuleId, GetType(StepController).Assembly.GetName().Name, GetType(StepController).FullName), StepController)
        _step = controller
        controller.Start(New Object() {arguments, Service.StepCompletedCommandName})
    End Sub

End Class
