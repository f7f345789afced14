' Stores a recurring schedule as a row of TaskScheduler_RecurringTasks, with its triggers, steps
' and a guid kept in AppData, and keeps one pending Task row in line with it. ScheduleNextTask
' drives the work: it gets the next UTC run from GetNextRunTimeUtc, which walks each trigger type
' and passes each recurring result through GetRepeatedTimeOrDefault for repeats within the day. It
' then creates, updates or deletes the linked Task and asks the server of the first step to
' process queued tasks. The two rows are tied by TaskId plus RecurringTaskGuid, and a linked Task
' is reused or deleted only when the guids match and it is still Scheduled. A UTC date in year
' 1900 means no further run, and the list helpers choose a user filter from the web session before
' querying.
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Language
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Web.References.ModuleApiGateway
Imports SolneZa.TaskScheduler.ModuleApi

Namespace Objects

    ''' <summary>
    ''' Object over ObjectBase: column values are read and written through SetValue and the
    ''' Get*Value helpers, keyed by column name, while triggers, steps and the task guid are held in
    ''' AppData.
    ''' </summary>
    Public Class RecurringTask
        Inherits ObjectBase

#Region " Constructors "

        ''' <summary>
        ''' A default instance stands for an unsaved row with key -1 and RowStatus New.
        ''' GetRecurringTasksForSource also uses one as the template for its list query.
        ''' </summary>
        Public Sub New()
            MyBase.TableName = "TaskScheduler_RecurringTasks"
            MyBase.KeyColumns = "recurringTaskId".Split(","c)
            MyBase.SetValue("recurringTaskId", -1)
            MyBase.DefaultSortColumn = "name"
            MyBase.RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Loads an existing row. A non-positive id fails in ValidateKeys with
        ''' ArgumentOutOfRangeException before any lookup, and an id with no row throws with the
        ''' not-found message.
        ''' </summary>
        Public Sub New(rtaskId As Integer)
            Me.New()
            SetValue("recurringTaskId", rtaskId)
            Me.ValidateKeys()
            If Me.Find Then
                Return
            End If

            Throw New Exception(Resources.Objects.RecurringTask.Message_NotFoundFormat(rtaskId))
        End Sub

#End Region

#Region " Properties "

        Public Property RecurringTaskId() As Integer
            Get
                Return GetIntegerValue("recurringTaskId")
            End Get

            Set(value As Integer)
                SetValue("recurringTaskId", value)
            End Set
        End Property

        Public Property UserId() As Integer
            Get
                Return GetIntegerValue("userId")
            End Get

            Set(value As Integer)
                SetValue("userId", value)
            End Set
        End Property

        Public Property TaskId() As Integer
            Get
                Return GetIntegerValue("taskId")
            End Get

            Set(value As Integer)
                SetValue("taskId", value)
            End Set
        End Property

        Public Property Name() As String
            Get
                Return GetStringValue("name")
            End Get

            Set(value As String)
                SetValue("name", value)
            End Set
        End Property

        Public Property LastStatus As TaskStatus
            Get
                ' A missing value falls back to 2. The integer goes through Enum.Parse as a
                ' numeric string, so a stored number that is not a defined member still parses
                ' instead of throwing.
                Return CInt([Enum].Parse(GetType(TaskStatus), GetIntegerValue("lastStatus", 2).ToString))
            End Get

            Set(value As TaskStatus)
                ' Stored as the underlying integer so that the getter reads back the same number.
                Dim val As Integer = value
                SetValue("lastStatus", val)
            End Set
        End Property

        ''' <summary>
        ''' Raw UTC value of lastRunTime. ScheduleNextTask passes it to GetNextRunTimeUtc when it
        ''' creates a fresh task, and LastRunTime gives the same column converted for display.
        ''' </summary>
        Public Property LastRunTimeUtc() As Date
            Get
                Return GetDateTimeValue("lastRunTime")
            End Get

            Set(value As Date)
                SetValue("lastRunTime", value)
            End Set
        End Property

        ''' <summary>
        ''' Written by ScheduleNextTask; a value in year 1900 means no further run is planned.
        ''' </summary>
        Public Property NextRunTimeUtc() As Date
            Get
                Return GetDateTimeValue("nextRunTime")
            End Get

            Set(value As Date)
                SetValue("nextRunTime", value)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                ' Stored as 1 or 0. A missing value reads as 0, and any stored number other than 1
                ' reads as False.
                Return GetIntegerValue("enabled", 0).Equals(1)
            End Get

            Set(value As Boolean)
                SetValue("enabled", IIf(value, 1, 0))
            End Set
        End Property

        Public Property Source() As String
            Get
                Return GetStringValue("Source")
            End Get

            Set(value As String)
                ' Nothing becomes an empty string, so the column is never null. The list query
                ' treats an empty string as a real filter value, unlike Nothing.
                If value Is Nothing Then
                    value = String.Empty
                End If

                SetValue("Source", value)
            End Set
        End Property

        Public Property SourceId() As String
            Get
                Return GetStringValue("SourceId")
            End Get

            Set(value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If

                SetValue("SourceId", value)
            End Set
        End Property

        Public Property Triggers As Trigger()
            Get
                ' Kept in AppData rather than a column. The getter never returns Nothing, but
                ' ScheduleNextTask reads Triggers(0), so a schedulable task needs at least one
                ' trigger.
                Dim triggerList As Trigger() = AppData("Triggers")
                If triggerList Is Nothing Then
                    triggerList = {}
                End If

                Return triggerList
            End Get

            Set(value As Trigger())
                AppData("Triggers") = value
            End Set
        End Property

        Public Property Steps As RecurringStep()
            Get
                ' Same pattern as Triggers. PreSave refuses an empty array, and ScheduleNextTask
                ' takes the server from Steps(0).
                Dim stepList As RecurringStep() = AppData("Steps")
                If stepList Is Nothing Then
                    stepList = {}
                End If

                Return stepList
            End Get

            Set(value As RecurringStep())
                AppData("Steps") = value
            End Set
        End Property

        Public ReadOnly Property UserIdFriendlyName() As String
            Get
                ' Looked up through User.GetUserName on every read.
                Return User.GetUserName(UserId)
            End Get
        End Property

        Public ReadOnly Property LastRunTime() As Date
            Get
                ' Display form: the stored UTC value is converted to the current time zone by
                ' Misc.Dates. Scheduling code uses the UTC-suffixed properties instead.
                Return Misc.Dates.UniversalTimeToCurrentTimeZone(GetDateTimeValue("lastRunTime"))
            End Get
        End Property

        Public ReadOnly Property NextRunTime() As Date
            Get
                Return Misc.Dates.UniversalTimeToCurrentTimeZone(GetDateTimeValue("nextRunTime"))
            End Get
        End Property

        ''' <summary>
        ''' Guid written onto the Task this schedule created. PreDelete and ScheduleNextTask compare
        ''' it with the Task's guid before touching that Task, so a TaskId that points at a task
        ''' created elsewhere is left alone.
        ''' </summary>
        Public Property RecurringTaskGuid As String
            Get
                Return AppData("RecurringTaskGuid")
            End Get
            Set(value As String)
                AppData("RecurringTaskGuid") = value
            End Set
        End Property

#End Region

#Region " Methods "

        ''' <summary>
        ''' Only positive ids are valid keys, so the -1 set by the default constructor fails here.
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            If Me.RecurringTaskId <= 0 Then
                Throw New ArgumentOutOfRangeException("RecurringTaskId")
            End If
        End Sub

        ''' <summary>
        ''' Passes no source filters, so the two-argument overload picks the user filter from the
        ''' session.
        ''' </summary>
        Public Shared Function GetRecurringTasks() As ObjectList
            Return GetRecurringTasksForSource(Nothing, Nothing)
        End Function

        Public Shared Function GetRecurringTasksForSource(source As String, sourceId As String, userId As Integer) As ObjectList
            ' A throwaway instance supplies the table, key and sort settings that GetObjectList
            ' uses.
            Dim cat As New RecurringTask

            Dim where As New WhereList
            ' A userId of 0 or less adds no user filter, so rows of all users are returned.
            If userId > 0 Then
                where.Add("userId", userId)
            End If

            ' Nothing skips a filter, while an empty string filters for rows whose stored value is
            ' empty.
            If source IsNot Nothing Then
                where.Add("Source", source)
            End If

            If sourceId IsNot Nothing Then
                where.Add("SourceId", sourceId)
            End If

            Return cat.GetObjectList(where)
        End Function

        Public Shared Function GetRecurringTasksForSource(source As String, sourceId As String) As ObjectList
            ' Outside a web request, or for a SubAdmin, no user filter is applied because userId
            ' is 0.
            If Utility.IsWebEnvironment() AndAlso
                Session.GetCurrentUser.UserType <> UserType.SubAdmin Then
                ' An admin owned by the system admin also gets no filter. Otherwise rows are
                ' filtered by the id GetUserObjectOwner returns, based on the owner id for
                ' sub-users and on the user's own id for everyone else.
                If Session.GetCurrentUser.UserType = UserType.Admin AndAlso Session.GetCurrentUser.OwnerId = SecurityManager.SystemAdminUserId Then
                    Return GetRecurringTasksForSource(source, sourceId, 0)
                ElseIf Session.GetCurrentUser.IsSubUser Then
                    Return GetRecurringTasksForSource(source, sourceId, SecurityManager.GetUserObjectOwner(Session.GetCurrentUser.SubUserOwnerId))
                Else
                    Return GetRecurringTasksForSource(source, sourceId, SecurityManager.GetUserObjectOwner(Session.GetCurrentUser.UserId))
                End If
            Else
                Return GetRecurringTasksForSource(source, sourceId, 0)
            End If
        End Function

        Public Shared Function GetSelectedRecurringTask() As RecurringTask
            ' The selected schedule is cached for the page load under the key selectedECategory,
            ' so repeated calls in one request share one instance.
            Dim PageLoadVariables As Hashtable = SolneZa.SDK.Utility.PageLoadVariables
            If PageLoadVariables("selectedECategory") Is Nothing Then
                Dim recurringTaskId As String = System.Web.HttpContext.Current.Request.QueryString("rtaskid")
                ' Only a numeric rtaskid is loaded, and the constructor throws if that id is not
                ' positive or has no row. A missing or non-numeric value returns Nothing without
                ' caching, so the query string is read again on the next call.
                If recurringTaskId IsNot Nothing AndAlso IsNumeric(recurringTaskId) Then
                    PageLoadVariables("selectedECategory") = New RecurringTask(CInt(recurringTaskId))
                    Return (CType(PageLoadVariables("selectedECategory"), RecurringTask))
                End If

                Return Nothing
            End If

            Return (CType(PageLoadVariables("selectedECategory"), RecurringTask))
        End Function

        Protected Overrides Function PreSave() As Boolean
            ' A schedule without steps is rejected before the base save runs, because
            ' ScheduleNextTask depends on Steps(0).
            If Steps.Length = 0 Then
                Throw New Exception(Resources.Objects.RecurringTask.Message_StepsRequired)
            End If
            Return MyBase.PreSave()
        End Function

        Protected Overrides Function PreDelete() As Boolean
            ' The linked Task is deleted only after the base allows the delete, and only if that
            ' Task exists, carries this schedule's guid and is still Scheduled. The result is True
            ' whenever the base allows the delete, whether or not a Task was removed.
            If MyBase.PreDelete Then
                If TaskId > 0 Then
                    Dim currentTask As New Task
                    currentTask.TaskId = TaskId
                    If currentTask.Find Then
                        If RecurringTaskGuid IsNot Nothing AndAlso currentTask.RecurringTaskGuid IsNot Nothing AndAlso currentTask.RecurringTaskGuid = RecurringTaskGuid Then
                            If currentTask.Status = TaskStatus.Scheduled Then
                                currentTask.Delete()
                            End If
                        End If
                    End If
                End If
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Brings the linked Task row in line with this schedule. When enabled, it reuses the
        ''' linked Task if it is still this schedule's Scheduled task and otherwise creates one;
        ''' when disabled, it deletes that Scheduled task. Every path except the one-time early exit
        ''' ends by asking the server of Steps(0) to process its queue.
        ''' </summary>
        Public Sub ScheduleNextTask()
            If Enabled Then
                ' A one-time schedule whose status is no longer NotExecuted has already had its
                ' run. The year 1900 sentinel is stored, and the queue request at the end is
                ' skipped.
                If Triggers(0).TriggerType = TriggerType.OneTime AndAlso LastStatus <> TaskStatus.NotExecuted Then
                    'Prevent the task from running again.
                    Me.NextRunTimeUtc = Date.SpecifyKind(New Date(1900, 1, 1), DateTimeKind.Utc)
                    Me.Save()
                    Exit Sub
                End If

                Dim createTask As Boolean = False
                Dim currentTask As New Task

                If TaskId > 0 Then
                    currentTask.TaskId = TaskId
                    'Ensures the old task isn't still sitting active in the database.
                    If Not currentTask.Find OrElse currentTask.RecurringTaskGuid Is Nothing _
                            OrElse RecurringTaskGuid Is Nothing OrElse Not currentTask.RecurringTaskGuid = RecurringTaskGuid OrElse currentTask.Status <> TaskStatus.Scheduled Then
                        'If the attempt to find the old task fails, or the task found was not created with this recurring task config
                        'then make sure a new task is created.
                        currentTask = New Task
                        ' The replacement gets a fresh key. The stale TaskId is simply replaced,
                        ' and the old row is not changed here.
                        currentTask.GenerateKey()
                        currentTask.Status = TaskStatus.Scheduled
                        createTask = True
                    End If
                Else
                    ' With no link yet (TaskId 0 or less), a new task is always created.
                    currentTask.GenerateKey()
                    createTask = True
                End If

                If createTask Then

                    ' New tasks are scheduled from LastRunTimeUtc, so a schedule that missed runs
                    ' gets the first occurrence after its last run, which may already be in the
                    ' past.
                    currentTask.ServerId = Steps(0).ServerId
                    currentTask.UserId = Me.UserId
                    currentTask.Name = Me.Name
                    currentTask.Status = TaskStatus.Scheduled
                    currentTask.Enabled = True
                    currentTask.Source = Me.Source
                    currentTask.SourceId = Me.SourceId
                    currentTask.ScheduledTimeUtc = RecurringTask.GetNextRunTimeUtc(Me.LastRunTimeUtc, Me.Triggers)
                    ' A year of 1900 from GetNextRunTimeUtc means there is no further occurrence.
                    ' The sentinel is recorded and no Task row is inserted.
                    If currentTask.ScheduledTimeUtc.Year = 1900 Then
                        Me.NextRunTimeUtc = currentTask.ScheduledTimeUtc
                        Me.Save()
                    Else
                        ' A fresh guid ties the inserted Task to this schedule, and later calls
                        ' recognise the Task only through this guid.
                        currentTask.RecurringTaskGuid = System.Guid.NewGuid.ToString
                        currentTask.RecurringTaskId = RecurringTaskId
                        ' Up to five insert attempts. After an exception it waits one second, then
                        ' regenerates the key and offsets it by the number from
                        ' Random.RandomNumber(3) before trying again. An exception on the fifth
                        ' attempt is rethrown wrapped, and a Save that returns False without
                        ' throwing also uses up an attempt.
                        Dim retries As Integer = 1
                        Do
                            Try
                                If currentTask.Save Then
                                    Exit Do
                                End If
                            Catch ex As Exception
                                If retries = 5 Then
                                    Throw New Exception("Error inserting new schedule into taskQueue.", ex)
                                End If
                                Threading.Thread.Sleep(1000)
                                currentTask.TaskId = -1
                                currentTask.GenerateKey()
                                currentTask.TaskId = currentTask.TaskId + Integer.Parse(Random.RandomNumber(3))
                            End Try
                            retries = retries + 1
                        Loop Until retries > 5
                        ' The schedule records the new TaskId, the guid and the planned time in a
                        ' single save.
                        Me.NextRunTimeUtc = currentTask.ScheduledTimeUtc
                        Me.TaskId = currentTask.TaskId
                        Me.RecurringTaskGuid = currentTask.RecurringTaskGuid
                        Me.Save()
                    End If
                    LogManager.WriteDebug("RecurringTask {0} has been scheduled to run on {1}, or {2}.", Me.Name, currentTask.ScheduledTime, currentTask.ScheduledTimeUtc)
                Else
                    ' Reuse path: the Task belongs to this schedule and was Scheduled when found.
                    ' Its time is recomputed from the current UTC time rather than the last run,
                    ' so occurrences already in the past are skipped.
                    If currentTask.Status <> TaskStatus.Executing Then
                        currentTask.ServerId = Steps(0).ServerId
                        currentTask.UserId = Me.UserId
                        currentTask.Name = Me.Name
                        currentTask.Enabled = True
                        currentTask.ScheduledTimeUtc = GetNextRunTimeUtc(DateTime.UtcNow, Me.Triggers)
                        ' With no further occurrence, the Task is deleted and the link is cleared
                        ' to 0, so the next call takes the create path. NextRunTimeUtc keeps its
                        ' previous value on this branch.
                        If currentTask.ScheduledTimeUtc.Year = 1900 Then
                            currentTask.Delete()
                            Me.TaskId = 0
                            Me.Save()
                        Else
                            currentTask.Save()
                            Me.NextRunTimeUtc = currentTask.ScheduledTimeUtc
                            Me.Save()
                        End If
                        LogManager.WriteDebug("RecurringTask {0} is currently running. It has been rescheduled to run on {1} or {2}.", Me.Name, currentTask.ScheduledTime, currentTask.ScheduledTimeUtc)
                    End If
                End If
            Else
                Dim currentTask As New Task
                ' When no Task was ever linked, there is nothing to delete.
                If TaskId > 0 Then
                    currentTask.TaskId = TaskId
                    'Ensures the old task isn't still sitting active in the database.
                    If currentTask.Find AndAlso Not currentTask.RecurringTaskGuid Is Nothing AndAlso Not RecurringTaskGuid Is Nothing AndAlso currentTask.RecurringTaskGuid = RecurringTaskGuid _
                            AndAlso currentTask.Status = TaskStatus.Scheduled Then
                        'Only deletes the task if it was found and if it was created with this recurring task config
                        LogManager.WriteDebug("RecurringTask {0} is no longer enabled. It's associated task will be deleted.", currentTask.Name)
                        currentTask.Delete()
                    End If
                End If
            End If

            ' Asks the server of the first step to run its ProcessQueuedTasks module command. Any
            ' failure is swallowed and logged only when debug is enabled, so the changes saved
            ' above still stand.
            Try
                Dim result As New CommandResponse
                SolneZa.SDK.Objects.Server.GetServerFromCache(Steps(0).ServerId).ModuleApiGateway.ExecuteModuleCommand("ProcessQueuedTasks", Nothing, result, False)
            Catch ex As Exception
                If Utility.IsDebugEnabled() Then
                    LogManager.WriteError(ex)
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Folds the triggers into nextTriggerTime, which starts at Date.MaxValue in UTC. Daily and
        ''' monthly cases keep the earlier of their next occurrence after lastRunTime and the
        ''' running value, while the weekly case assigns its found day directly. Every case except
        ''' one-time then passes the result through GetRepeatedTimeOrDefault.
        ''' </summary>
        Public Shared Function GetNextRunTimeUtc(lastRunTime As Date, triggers As Trigger()) As Date
            Dim nextTriggerTime As Date = Date.SpecifyKind(Date.MaxValue, DateTimeKind.Utc)
            For Each currentTrigger As Trigger In triggers

                Select Case currentTrigger.TriggerType

                    Case TriggerType.OneTime
                        ' A start time after lastRunTime that is also earlier than the running
                        ' value is taken. Every other case sets the 1900 sentinel, which
                        ' ScheduleNextTask treats as no further run.
                        If currentTrigger.OneTime.StartTimeUtc > lastRunTime And currentTrigger.OneTime.StartTimeUtc < nextTriggerTime Then
                            nextTriggerTime = currentTrigger.OneTime.StartTimeUtc
                        Else
                            nextTriggerTime = Date.SpecifyKind(New Date(1900, 1, 1), DateTimeKind.Utc)
                        End If

                    Case TriggerType.Daily
                        ' A non-positive interval could never move past lastRunTime, so the
                        ' trigger is skipped.
                        If currentTrigger.Daily.RecurDays <= 0 Then
                            Continue For
                        End If
                        Dim thisTime As Date = currentTrigger.Daily.StartTimeUtc
                        Dim startingDST As Boolean = thisTime.ToLocalTime.IsDaylightSavingTime
                        ' Steps from the start by RecurDays until it passes lastRunTime. Example:
                        ' start on day D at 10:00, every 3 days, last run on D+4 at 12:00; D+3 at
                        ' 10:00 is not later, so D+6 at 10:00 becomes the candidate.
                        Do
                            If thisTime > lastRunTime Then
                                If thisTime < nextTriggerTime Then nextTriggerTime = thisTime
                                Exit Do
                            End If

                            thisTime = thisTime.AddDays(currentTrigger.Daily.RecurDays)
                            ' When a step crosses a change in the server's local daylight-saving
                            ' state, the UTC time shifts one hour to keep the local clock time.
                            ' Leaving DST adds an hour (09:00 local at UTC-4 is 13:00 UTC, and
                            ' after the change to UTC-5 it needs 14:00 UTC); entering DST
                            ' subtracts one.
                            If startingDST And Not thisTime.ToLocalTime.IsDaylightSavingTime Then
                                thisTime = thisTime.AddHours(1)
                                startingDST = thisTime.ToLocalTime.IsDaylightSavingTime
                            ElseIf Not startingDST And thisTime.ToLocalTime.IsDaylightSavingTime Then
                                thisTime = thisTime.AddHours(-1)
                                startingDST = thisTime.ToLocalTime.IsDaylightSavingTime
                            End If
                        Loop

                        ' Applies RepeatEvery and RepeatFor within the day, measured from this
                        ' trigger's start time.
                        nextTriggerTime = RecurringTask.GetRepeatedTimeOrDefault(currentTrigger.Daily.StartTimeUtc, lastRunTime, nextTriggerTime, currentTrigger)

                    Case TriggerType.Weekly
                        ' A RecurWeeks of 0 or less skips the search, but the running value still
                        ' goes through GetRepeatedTimeOrDefault below.
                        If currentTrigger.Weekly.RecurWeeks > 0 Then
                            Dim runOnMonday As Boolean = Flags.ContainsFlag(currentTrigger.Weekly.Days, Days.Monday)
                            Dim runOnTuesday As Boolean = Flags.ContainsFlag(currentTrigger.Weekly.Days, Days.Tuesday)
                            Dim runOnWednesday As Boolean = Flags.ContainsFlag(currentTrigger.Weekly.Days, Days.Wednesday)
                            Dim runOnThursday As Boolean = Flags.ContainsFlag(currentTrigger.Weekly.Days, Days.Thursday)
                            Dim runOnFriday As Boolean = Flags.ContainsFlag(currentTrigger.Weekly.Days, Days.Friday)
                            Dim runOnSaturday As Boolean = Flags.ContainsFlag(currentTrigger.Weekly.Days, Days.Saturday)
                            Dim runOnSunday As Boolean = Flags.ContainsFlag(currentTrigger.Weekly.Days, Days.Sunday)

                            Dim thisWeek As Date = currentTrigger.Weekly.StartTimeUtc
                            Dim startingDST As Boolean = thisWeek.ToLocalTime.IsDaylightSavingTime
                            ' A start time after lastRunTime is used as it is, whether or not its
                            ' weekday is among the selected days.
                            If thisWeek > lastRunTime And thisWeek < nextTriggerTime Then
                                nextTriggerTime = thisWeek
                            Else
                                ' Scans one week per pass and leaves only when it finds a selected
                                ' day later than lastRunTime, so at least one day flag must be
                                ' set.
                                While True
                                    Dim firstDayOfWeek As Date
                                    ' The first pass begins at the start time itself, so earlier
                                    ' days of that week are never candidates. Later passes rewind
                                    ' to the invariant culture's first day of the week, Sunday.
                                    If thisWeek = currentTrigger.Weekly.StartTimeUtc Then
                                        firstDayOfWeek = thisWeek
                                    Else
                                        firstDayOfWeek = thisWeek
                                        Do Until firstDayOfWeek.DayOfWeek = System.Globalization.DateTimeFormatInfo.InvariantInfo.FirstDayOfWeek
                                            firstDayOfWeek = firstDayOfWeek.AddDays(-1)
                                        Loop
                                    End If
                                    Dim lastDayOfWeek As Date = thisWeek
                                    ' With Sunday as the first day, the week ends on Saturday. The
                                    ' added minute lets the Loop While test include that Saturday
                                    ' at the trigger's time of day.
                                    Do Until lastDayOfWeek.DayOfWeek = CInt(IIf(System.Globalization.DateTimeFormatInfo.InvariantInfo.FirstDayOfWeek = DayOfWeek.Monday, DayOfWeek.Sunday, DayOfWeek.Saturday))
                                        lastDayOfWeek = lastDayOfWeek.AddDays(1)
                                    Loop
                                    lastDayOfWeek = lastDayOfWeek.AddMinutes(1)
                                    Dim thisDay As Date = firstDayOfWeek
                                    Do
                                        ' Each day keeps the trigger's time of day. Example: start
                                        ' on a Wednesday at 09:00, Monday and Friday selected,
                                        ' every 2 weeks, last run that Friday at 10:00. The first
                                        ' pass finds nothing, since Friday at 09:00 is not later;
                                        ' the next pass starts on the Sunday 11 days after the
                                        ' start and picks the Monday 12 days after it.
                                        If ((thisDay.DayOfWeek = DayOfWeek.Monday And runOnMonday And thisDay.DayOfWeek = DayOfWeek.Monday) Or
                                                (thisDay.DayOfWeek = DayOfWeek.Tuesday And runOnTuesday And thisDay.DayOfWeek = DayOfWeek.Tuesday) Or
                                                (thisDay.DayOfWeek = DayOfWeek.Wednesday And runOnWednesday And thisDay.DayOfWeek = DayOfWeek.Wednesday) Or
                                                (thisDay.DayOfWeek = DayOfWeek.Thursday And runOnThursday And thisDay.DayOfWeek = DayOfWeek.Thursday) Or
                                                (thisDay.DayOfWeek = DayOfWeek.Friday And runOnFriday And thisDay.DayOfWeek = DayOfWeek.Friday) Or
                                                (thisDay.DayOfWeek = DayOfWeek.Saturday And runOnSaturday And thisDay.DayOfWeek = DayOfWeek.Saturday) Or
                                                (thisDay.DayOfWeek = DayOfWeek.Sunday And runOnSunday And thisDay.DayOfWeek = DayOfWeek.Sunday)) And thisDay > lastRunTime Then
                                            nextTriggerTime = thisDay
                                            Exit While
                                        End If
                                        thisDay = thisDay.AddDays(1)
                                    Loop While thisDay < lastDayOfWeek
                                    ' The next pass starts RecurWeeks weeks after this pass's
                                    ' first day, with the same one-hour DST correction as the
                                    ' daily case.
                                    thisWeek = firstDayOfWeek.AddDays(7 * currentTrigger.Weekly.RecurWeeks)
                                    If startingDST And Not thisWeek.ToLocalTime.IsDaylightSavingTime Then
                                        thisWeek = thisWeek.AddHours(1)
                                        startingDST = thisWeek.ToLocalTime.IsDaylightSavingTime
                                    ElseIf Not startingDST And thisWeek.ToLocalTime.IsDaylightSavingTime Then
                                        thisWeek = thisWeek.AddHours(-1)
                                        startingDST = thisWeek.ToLocalTime.IsDaylightSavingTime
                                    End If
                                End While
                            End If
                        End If

                        nextTriggerTime = RecurringTask.GetRepeatedTimeOrDefault(currentTrigger.Weekly.StartTimeUtc, lastRunTime, nextTriggerTime, currentTrigger)

                    Case TriggerType.Monthly
                        'Arguably the most complicated triggers.
                        Dim runDayNegOne As Boolean = Flags.ContainsFlag(currentTrigger.Monthly.Days, Days.LastDay)
                        ' The LastDay flag selects the final day of each chosen month whatever its
                        ' length. Other days and months are single bits of Monthly.Days and
                        ' Monthly.Months.
                        Dim thisMonth As Date = currentTrigger.Monthly.StartTimeUtc
                        Dim startingDST As Boolean = thisMonth.ToLocalTime.IsDaylightSavingTime
                        ' As in the weekly case, a start time after lastRunTime is taken directly.
                        If thisMonth > lastRunTime And thisMonth < nextTriggerTime Then
                            nextTriggerTime = thisMonth
                        Else
                            ' Walks forward day by day within selected months, and month by month
                            ' up to December, then starts again from January of the following
                            ' year. It ends only on a match later than lastRunTime, so at least
                            ' one month and one day, or LastDay, must be selected.
                            Do
                                ' First pass only: the start time was already rejected above, so
                                ' the scan begins the next day, with the DST correction applied
                                ' once.
                                If thisMonth = currentTrigger.Monthly.StartTimeUtc Then
                                    'When finding the first day, finding the day after prevents weirdness around DST
                                    thisMonth = thisMonth.AddDays(1)
                                    If startingDST And Not thisMonth.ToLocalTime.IsDaylightSavingTime Then
                                        thisMonth = thisMonth.AddHours(1)
                                        startingDST = thisMonth.ToLocalTime.IsDaylightSavingTime
                                    ElseIf Not startingDST And thisMonth.ToLocalTime.IsDaylightSavingTime Then
                                        thisMonth = thisMonth.AddHours(-1)
                                        startingDST = thisMonth.ToLocalTime.IsDaylightSavingTime
                                    End If
                                End If

                                ' i matches thisMonth.Month, because thisMonth moves to the first
                                ' of the next month at the end of each iteration.
                                For i As Integer = thisMonth.Month To 12
                                    Dim monthAsInteger As Integer = 0
                                    ' Builds 2^(i-1) by doubling: January is 1, March (i=3) is 4
                                    ' and December is 2048.
                                    For counter As Integer = 1 To i
                                        If counter = 1 Then
                                            monthAsInteger = 1
                                        Else
                                            monthAsInteger = monthAsInteger * 2
                                        End If
                                    Next
                                    If Flags.ContainsFlag(CType(currentTrigger.Monthly.Months, Long), monthAsInteger) _
                                            Then
                                        For j As Integer = thisMonth.Day To DateTime.DaysInMonth(thisMonth.Year, thisMonth.Month)
                                            Dim dayAsInteger As Integer = 0
                                            ' The same doubling gives the day bit: day 1 is 1, day
                                            ' 15 is 16384, and day 31 is 2^30, which still fits an
                                            ' Integer.
                                            For counter As Integer = 1 To j
                                                If counter = 1 Then
                                                    dayAsInteger = 1
                                                Else
                                                    dayAsInteger = dayAsInteger * 2
                                                End If
                                            Next

                                            If Flags.ContainsFlag(CType(currentTrigger.Monthly.Days, Long), dayAsInteger) _
                                                    Or (runDayNegOne And j = DateTime.DaysInMonth(thisMonth.Year, thisMonth.Month)) Then
                                                ' The candidate uses day j with thisMonth's hour and
                                                ' minute, zero seconds, marked UTC. The first
                                                ' candidate after lastRunTime ends the whole search.
                                                Dim lastDayOfMonth As Date = Date.SpecifyKind(New Date(thisMonth.Year, thisMonth.Month, j, thisMonth.Hour, thisMonth.Minute, 0), DateTimeKind.Utc)
                                                If lastDayOfMonth > lastRunTime Then
                                                    If lastDayOfMonth < nextTriggerTime Then nextTriggerTime = lastDayOfMonth
                                                    Exit Do
                                                End If
                                            End If
                                        Next
                                    End If
                                    ' Later months are scanned from day 1 and keep the time of
                                    ' day.
                                    thisMonth = thisMonth.AddMonths(1)
                                    thisMonth = Date.SpecifyKind(New Date(thisMonth.Year, thisMonth.Month, 1, thisMonth.Hour, thisMonth.Minute, thisMonth.Second), DateTimeKind.Utc)
                                Next
                                ' After December the date has already rolled into January of the
                                ' next year; this sets it to January 1 for the next pass.
                                thisMonth = Date.SpecifyKind(New Date(thisMonth.Year, 1, 1, thisMonth.Hour, thisMonth.Minute, thisMonth.Second), DateTimeKind.Utc)
                            Loop
                        End If
                        ' Repeat handling for monthly triggers, measured from the trigger's start
                        ' time.
                        nextTriggerTime = RecurringTask.GetRepeatedTimeOrDefault(currentTrigger.Monthly.StartTimeUtc, lastRunTime, nextTriggerTime, currentTrigger)
                End Select
            Next currentTrigger

            Return nextTriggerTime
        End Function

        ''' <summary>
        ''' Adjusts a trigger's next occurrence for runs repeated every RepeatEvery minutes over a
        ''' window of RepeatFor minutes. If the last run falls inside the repeat window of the base
        ''' occurrence before nextTriggerTime, the next repeat slot is returned; otherwise
        ''' nextTriggerTime is returned unchanged.
        ''' </summary>
        Private Shared Function GetRepeatedTimeOrDefault(startTimeUtc As Date, previousRunUtc As Date, nextTriggerTime As Date, sourceTrigger As SDK.Objects.Trigger) As Date
            Dim repeatEvery As Integer = sourceTrigger.RepeatEvery
            Dim repeatFor As Integer = sourceTrigger.RepeatFor
            If sourceTrigger.TriggerType = SDK.Objects.TriggerType.OneTime Or previousRunUtc.Year = 1900 Then
                'If the last run time is 1900, then the task has already been scheduled its one time run.
                Return nextTriggerTime
            End If
            If repeatEvery = 0 Or repeatFor = 0 Then
                'Avoids doing unnecessary calculations.
                Return nextTriggerTime
            End If

            ' An XML round trip makes a separate Trigger whose repeat values are then zeroed. The
            ' caller's trigger stays intact, and the nested GetNextRunTimeUtc call stops at the
            ' zero check instead of recursing again.
            Dim repeatOnlyTrigger As Trigger = ObjectXml.XmlToObject(ObjectXml.ObjectToXml(sourceTrigger), GetType(Trigger))
            repeatOnlyTrigger.RepeatEvery = 0
            repeatOnlyTrigger.RepeatFor = 0
            Dim candidateTime As Date = startTimeUtc
            Dim previousRunTime As Date = candidateTime
            'Since this function deals with repeated tasks, loop forward until the next run time reaches the next trigger time.
            'Thus, guarenteeing that the first schedule in this do loop will be the first time of the day it should run. That does not
            'always imply that will be the only schedule in the loop.
            Do Until candidateTime >= nextTriggerTime
                previousRunTime = candidateTime
                candidateTime = GetNextRunTimeUtc(candidateTime, {repeatOnlyTrigger})
            Loop
            ' previousRunTime now holds the last base occurrence before nextTriggerTime, or
            ' startTimeUtc if the start is not earlier.
            candidateTime = previousRunTime

            ' Example: daily at 08:00, RepeatEvery 30, RepeatFor 120, last run on day D+1 at
            ' 09:10. nextTriggerTime is D+2 at 08:00 and the base is D+1 at 08:00; three steps
            ' reach 09:30, which is 90 minutes and within 120, so that time is returned. A last
            ' run at 10:20 takes five steps (150 minutes), so D+2 at 08:00 is returned.
            Dim intervalCounter As Integer = 0
            'Loop forward repeating every X minutes until the first schedule of that day is hit.
            Do Until candidateTime >= previousRunUtc
                candidateTime = candidateTime.AddMinutes(repeatEvery)
                intervalCounter = intervalCounter + 1
            Loop
            'Check and see if the run time hit is now inside the repeat for time.
            If intervalCounter * repeatEvery <= repeatFor Then
                Return candidateTime
            End If
            'If not, then return then next time off the default trigger associated with today.
            'However, that might be in the past which would indicate that the task should run immediately.
            Return nextTriggerTime
        End Function

#End Region

    End Class

End Namespace
