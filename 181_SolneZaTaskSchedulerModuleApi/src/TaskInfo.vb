''' <summary>
''' A task to be created in the task scheduler with its steps. CreateTask writes the task and its
''' steps (numbered from 1) through the task scheduler SDK's Task and TaskStep objects, which are
''' loaded by name because that SDK builds on this assembly. A task to run now is handed to the
''' scheduler of its server at once; any other runs at RunOnceAt when the scheduler polls.
''' </summary>
<Serializable()>
Public Class TaskInfo
    Private Const TaskTypeName As String = "SolneZa.TaskScheduler.SDK.Objects.Task, SolneZa.TaskScheduler.SDK"
    Private Const TaskStepTypeName As String = "SolneZa.TaskScheduler.SDK.Objects.TaskStep, SolneZa.TaskScheduler.SDK"

    Private ReadOnly _steps As New List(Of StepInfo)

    Public Property TaskId As Integer
    Public Property UserId As Integer
    Public Property CreatedBy As Integer
    Public Property DisplayName As String
    Public Property Source As String
    Public Property SourceId As String
    Public Property RunNow As Boolean
    ''' <summary>UTC time of the single run when RunNow is not set.</summary>
    Public Property RunOnceAt As Date

    Public ReadOnly Property Steps As List(Of StepInfo)
        Get
            Return _steps
        End Get
    End Property

    Public Sub AddStep(ByVal stepInfo As StepInfo)
        _steps.Add(stepInfo)
    End Sub

    ''' <summary>Creates the task on the server of its first step.</summary>
    Public Function CreateTask() As TaskInfo
        If _steps.Count = 0 Then Throw New InvalidOperationException("A task needs at least one step.")
        Return CreateTask(SolneZa.SDK.Objects.Server.GetServerFromCache(_steps(0).ServerId))
    End Function

    Public Function CreateTask(ByVal server As SolneZa.SDK.Objects.Server) As TaskInfo
        If _steps.Count = 0 Then Throw New InvalidOperationException("A task needs at least one step.")

        Dim taskRow As SolneZa.SDK.Objects.ObjectBase = CType(Activator.CreateInstance(Type.GetType(TaskTypeName, True)), SolneZa.SDK.Objects.ObjectBase)
        Dim newTask As Object = taskRow
        If Not taskRow.GenerateKey() Then Throw New Exception("Unable to generate a key for the new task.")
        newTask.ServerId = server.ServerId
        newTask.UserId = If(UserId > 0, UserId, CreatedBy)
        If CreatedBy > 0 Then taskRow.CreatedBy = CreatedBy
        newTask.Name = DisplayName
        newTask.Source = Source
        newTask.SourceId = SourceId
        newTask.Enabled = True
        newTask.Status = TaskStatus.Scheduled
        Dim runAt As Date = If(RunNow OrElse RunOnceAt = Date.MinValue, Date.UtcNow, RunOnceAt)
        newTask.ScheduledTimeUtc = Date.SpecifyKind(runAt, DateTimeKind.Utc)
        If Not taskRow.Save() Then Throw New Exception("Unable to save the new task.")
        TaskId = newTask.TaskId

        Dim stepType As Type = Type.GetType(TaskStepTypeName, True)
        For i As Integer = 0 To _steps.Count - 1
            Dim info As StepInfo = _steps(i)
            Dim stepRow As SolneZa.SDK.Objects.ObjectBase = CType(Activator.CreateInstance(stepType), SolneZa.SDK.Objects.ObjectBase)
            Dim newStep As Object = stepRow
            newStep.TaskId = TaskId
            newStep.StepId = i + 1
            newStep.ModuleId = info.ModuleId
            newStep.ProcessId = info.ProcessId
            newStep.ServerId = If(info.ServerId > 0, info.ServerId, server.ServerId)
            newStep.Name = info.DisplayName
            newStep.Arguments = info.Arguments
            newStep.Status = StepStatus.NotExecuted
            If CreatedBy > 0 Then stepRow.CreatedBy = CreatedBy
            If Not stepRow.Save() Then Throw New Exception("Unable to save step " & (i + 1) & " of the new task.")
        Next

        If RunNow Then
            Try
                Dim result As SolneZa.SDK.Web.References.ModuleApiGateway.CommandResponse = Nothing
                server.ModuleApiGateway.ExecuteModuleCommand("StartTask", TaskId, result, False)
            Catch ex As Exception
                ' The scheduler's poll still picks the task up when its server can't be reached.
                SolneZa.SDK.LogManager.WriteError(ex)
            End Try
        End If
        Return Me
    End Function
End Class
