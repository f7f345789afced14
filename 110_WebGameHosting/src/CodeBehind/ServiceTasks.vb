Imports SolneZa.TaskScheduler.SDK.Objects

''' <summary>
''' Runs a game-hosting automation job of a service (create, move, reinstall, repair, map pack, delete) the
''' way the task scheduler runs every job: as a task of steps whose module process has the job's command,
''' with the job's information as the step's arguments (an XmlField or text as it is, other information
''' as its XML form).
''' </summary>
Public Module ServiceTasks

    ''' <summary>
    ''' Saves the task for the service's owner and server. A time not after now starts it at once;
    ''' a later one leaves it scheduled for the scheduler to pick up.
    ''' </summary>
    Public Function ScheduleServiceTask(service As SolneZa.GameHosting.SDK.Objects.Service, command As String, arguments As Object, scheduledTime As Date) As Task
        Return ScheduleTask(service.UserId, service.Name, service.GetType().ToString(), CStr(service.ServiceId), scheduledTime, Tuple.Create(command, arguments, service.ServerId))
    End Function

    ''' <summary>
    ''' Saves a task of the user with one step per (command, arguments, server), in their order,
    ''' named after the first step's process and the subject. Arguments given as text are the
    ''' step's XML as they stand, as is an XmlField's text.
    ''' </summary>
    Friend Function ScheduleTask(userId As Integer, subject As String, source As String, sourceId As String, scheduledTime As Date, ParamArray steps() As Tuple(Of String, Object, Integer)) As Task
        Dim processes As List(Of ModuleProcess) = ModuleProcess.GetModuleProcesses().Cast(Of ModuleProcess)().ToList()
        Dim startNow As Boolean = scheduledTime <= Date.Now

        Dim task As New Task()
        task.GenerateKey()
        task.Name = String.Format("{0}: {1}", processes.First(Function(p) p.Command = steps(0).Item1).Name, subject)
        task.UserId = userId
        task.ServerId = steps(0).Item3
        task.ScheduledTimeUtc = If(startNow, Date.UtcNow, scheduledTime.ToUniversalTime())
        task.Status = If(startNow, SolneZa.TaskScheduler.ModuleApi.TaskStatus.NotExecuted, SolneZa.TaskScheduler.ModuleApi.TaskStatus.Scheduled)
        task.Enabled = True
        task.Source = source
        task.SourceId = sourceId
        task.Save()

        For i As Integer = 0 To steps.Length - 1
            Dim process As ModuleProcess = processes.First(Function(p) p.Command = steps(i).Item1)
            Dim taskStep As New TaskStep()
            taskStep.TaskId = task.TaskId
            taskStep.StepId = i + 1
            taskStep.ModuleId = process.ModuleId
            taskStep.ProcessId = process.ProcessId
            taskStep.ServerId = steps(i).Item3
            taskStep.Name = process.Name
            taskStep.Arguments = If(TypeOf steps(i).Item2 Is String OrElse TypeOf steps(i).Item2 Is SolneZa.SDK.Database.XmlField, steps(i).Item2.ToString(), SolneZa.SDK.Misc.ObjectXml.ObjectToXml(steps(i).Item2))
            taskStep.Save()
        Next

        If startNow Then task.Start()
        Return task
    End Function

    ''' <summary>
    ''' The selected service: srvid as the SDK reads it, else serviceid, the name the service
    ''' pages' own links (move, reinstall, execute script) give it.
    ''' </summary>
    Public Function SelectedService() As SolneZa.GameHosting.SDK.Objects.Service
        Dim service As SolneZa.GameHosting.SDK.Objects.Service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService()
        If service IsNot Nothing Then Return service
        Dim serviceId As String = HttpContext.Current.Request.QueryString("serviceid")
        If serviceId Is Nothing OrElse Not IsNumeric(serviceId) Then Return Nothing
        Return New SolneZa.GameHosting.SDK.Objects.Service(CInt(serviceId))
    End Function

    ''' <summary>The time an ObjectSelection DateTime control holds (its picker's text), or now.</summary>
    Friend Function SelectedTime(dateTimeControl As System.Web.UI.Control) As Date
        Dim picker As Telerik.Web.UI.RadDatePicker = TryCast(dateTimeControl.FindControl("DateTimePicker1"), Telerik.Web.UI.RadDatePicker)
        Dim time As Date
        If picker IsNot Nothing AndAlso Date.TryParse(picker.DateInput.Text, time) Then Return time
        Return Date.Now
    End Function

End Module
