Imports SolneZa.TaskScheduler.SDK.Objects

''' <summary>
''' Runs a game-hosting automation job of a service (move, reinstall, map pack, delete) the way the
''' task scheduler runs every job: as a task of one step whose module process has the job's command,
''' with the job's information as the step's arguments (an XmlField as it is, other information as
''' its XML form).
''' </summary>
Public Module ServiceTasks

    ''' <summary>
    ''' Saves the task for the service's owner and server. A time not after now starts it at once;
    ''' a later one leaves it scheduled for the scheduler to pick up.
    ''' </summary>
    Public Function ScheduleServiceTask(service As SolneZa.GameHosting.SDK.Objects.Service, command As String, arguments As Object, scheduledTime As Date) As Task
        Dim process As ModuleProcess = ModuleProcess.GetModuleProcesses().Cast(Of ModuleProcess)().First(Function(p) p.Command = command)
        Dim startNow As Boolean = scheduledTime <= Date.Now

        Dim task As New Task()
        task.GenerateKey()
        task.Name = String.Format("{0}: {1}", process.Name, service.Name)
        task.UserId = service.UserId
        task.ServerId = service.ServerId
        task.ScheduledTimeUtc = If(startNow, Date.UtcNow, scheduledTime.ToUniversalTime())
        task.Status = If(startNow, SolneZa.TaskScheduler.ModuleApi.TaskStatus.NotExecuted, SolneZa.TaskScheduler.ModuleApi.TaskStatus.Scheduled)
        task.Enabled = True
        task.Source = service.GetType().ToString()
        task.SourceId = CStr(service.ServiceId)
        task.Save()

        Dim taskStep As New TaskStep()
        taskStep.TaskId = task.TaskId
        taskStep.StepId = 1
        taskStep.ModuleId = process.ModuleId
        taskStep.ProcessId = process.ProcessId
        taskStep.ServerId = service.ServerId
        taskStep.Name = process.Name
        taskStep.Arguments = If(TypeOf arguments Is SolneZa.SDK.Database.XmlField, arguments.ToString(), SolneZa.SDK.Misc.ObjectXml.ObjectToXml(arguments))
        taskStep.Save()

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
