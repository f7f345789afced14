Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports SolneZa.TaskScheduler.ModuleApi

Namespace Objects
    ''' <summary>
    ''' Task object.
    ''' </summary>
    Public Class Task
        Inherits ObjectBase

        Public Sub New()
            Me.TableName = "TasksTable"
            Me.KeyColumns = "TaskId".Split(","c)
            ' -1 marks a task that has not been saved yet. ValidateKeys rejects any TaskId of zero
            ' or less.
            Me.SetValue("TaskId", -1)
            Me.DefaultSortColumn = "TaskId"
            Me.RowStatus = SolneZa.SDK.Objects.RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Retrieve a Task by TaskId.
        ''' </summary>
        Public Sub New(ByVal taskId As Integer)
            Me.New()

            ' ValidateKeys throws for a TaskId of zero or less before any lookup runs. An ID that
            ' is not found throws ObjectNotFoundException.
            Me.SetValue("TaskId", taskId)

            ' Validate Keys
            ValidateKeys()

            If Not Find() Then
                Throw New SolneZa.SDK.Objects.ObjectNotFoundException(String.Format("TaskScheduler task with TaskId of {0} was not found", taskId))
            End If
        End Sub

        ''' <summary>
        ''' Unique task ID in SolneZa.
        ''' </summary>
        Public Property TaskId() As Integer
            Get
                Return Me.GetIntegerValue("TaskId")
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("TaskId", value)
            End Set
        End Property

        ''' <summary>
        ''' UserId of the user owning this task.
        ''' </summary>
        Public Property UserId() As Integer
            Get
                Return Me.GetIntegerValue("UserId")
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("UserId", value)
            End Set
        End Property

        ''' <summary>
        ''' The username of the user who originated the task.
        ''' </summary>
        Public ReadOnly Property UserName() As String
            Get
                ' The name is looked up from UserId on every read.
                Return SolneZa.SDK.Objects.User.GetUserName(Me.UserId)
            End Get
        End Property

        ''' <summary>
        ''' ServerId that this task was scheduled for.
        ''' </summary>
        Public Property ServerId() As Integer
            Get
                Return Me.GetIntegerValue("ServerId")
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("ServerId", value)
            End Set
        End Property

        ''' <summary>
        ''' Name of the Task.
        ''' </summary>
        Public Property Name() As String
            Get
                Return Me.GetStringValue("Name")
            End Get
            Set(ByVal value As String)
                Me.SetValue("Name", value)
            End Set
        End Property

        ''' <summary>
        ''' Task status constants.
        ''' </summary>
        Public Property Status() As TaskStatus
            Get
                ' A missing Status reads as 0. The stored integer is parsed into TaskStatus
                ' through its string form.
                Return CType([Enum].Parse(GetType(TaskStatus), Me.GetIntegerValue("Status", 0).ToString()), TaskStatus)
            End Get
            Set(ByVal value As TaskStatus)
                Me.SetValue("Status", CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' The step of the current task. 0 based.
        ''' </summary>
        Public Property CurrentStepId() As Integer
            Get
                ' A missing value reads as step 0.
                Return Me.GetIntegerValue("CurrentStepId", 0)
            End Get
            Set(ByVal value As Integer)
                Me.SetValue("CurrentStepId", value)
            End Set
        End Property

        ''' <summary>
        ''' Last successful start time in the time zone of the server where SolneZa is running.
        ''' </summary>
        Public ReadOnly Property LastRunTime() As DateTime
            Get
                ' Converts the stored UTC value to the time zone of the server where SolneZa is
                ' running.
                Return Dates.UniversalTimeToCurrentTimeZone(Me.GetDateTimeValue("LastRunTime"))
            End Get
        End Property

        ''' <summary>
        ''' Last successful start time in UTC.
        ''' </summary>
        Public Property LastRunTimeUtc() As DateTime
            Get
                Return Me.GetDateTimeValue("LastRunTime")
            End Get
            Set(ByVal value As DateTime)
                ' The Kind is checked before anything is written, so a rejected value leaves
                ' LastRunTime and FilterTime unchanged.
                If value.Kind <> DateTimeKind.Utc Then
                    Throw New ArgumentOutOfRangeException("value", "The DateTime kind must be UTC. The current kind is " & value.Kind.ToString() & ".")
                End If

                Me.SetValue("LastRunTime", value)
                ' FilterTime follows whichever of LastRunTimeUtc or ScheduledTimeUtc was set last,
                ' so the order in which callers set them decides the stored filter time.
                Me.FilterTimeUtc = value
            End Set
        End Property

        ''' <summary>
        ''' Scheduled time of this task in the time zone of the server where SolneZa is running.
        ''' </summary>
        Public ReadOnly Property ScheduledTime() As DateTime
            Get
                Return Dates.UniversalTimeToCurrentTimeZone(Me.GetDateTimeValue("ScheduledTime"))
            End Get
        End Property

        ''' <summary>
        ''' Scheduled time of this task in UTC.
        ''' </summary>
        Public Property ScheduledTimeUtc() As DateTime
            Get
                Return Me.GetDateTimeValue("ScheduledTime")
            End Get
            Set(ByVal value As DateTime)
                If value.Kind <> DateTimeKind.Utc Then
                    Throw New ArgumentOutOfRangeException("value", "The DateTime kind must be UTC. The current kind is " & value.Kind.ToString() & ".")
                End If

                Me.SetValue("ScheduledTime", value)

                ' This overwrites any FilterTime set earlier through LastRunTimeUtc.
                Me.FilterTimeUtc = value
            End Set
        End Property

        ''' <summary>
        ''' The filter time of the task in the time zone of the server where SolneZa is running.
        ''' </summary>
        Public ReadOnly Property FilterTime() As DateTime
            Get
                Return Dates.UniversalTimeToCurrentTimeZone(Me.GetDateTimeValue("FilterTime"))
            End Get
        End Property

        ''' <summary>
        ''' The filter time of the task in UTC.
        ''' </summary>
        Public Property FilterTimeUtc() As DateTime
            Get
                Return Me.GetDateTimeValue("FilterTime")
            End Get
            Set(ByVal value As DateTime)
                ' A year-1900 value is ignored, so FilterTime keeps whatever it held before. The
                ' Kind check only applies to values that are actually stored.
                If value.Year <> 1900 Then

                    If value.Kind <> DateTimeKind.Utc Then
                        Throw New ArgumentOutOfRangeException("value", "The DateTime kind must be UTC. The current kind is " & value.Kind.ToString() & ".")
                    End If

                    Me.SetValue("FilterTime", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Task enabled flag.
        ''' </summary>
        Public Property Enabled() As Boolean
            Get
                ' Only a stored 1 reads as True. Any other value, or a missing one, reads as
                ' False.
                Return Me.GetIntegerValue("Enabled", 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                ' Stored as 1 or 0, not as a Boolean.
                Me.SetValue("Enabled", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Task source.
        ''' </summary>
        Public Property Source() As String
            Get
                Return Me.GetStringValue("Source")
            End Get
            Set(ByVal value As String)
                ' Null is stored as an empty string, so the column never holds Nothing from this
                ' setter.
                If value Is Nothing Then
                    value = String.Empty
                End If
                Me.SetValue("Source", value)
            End Set
        End Property

        ''' <summary>
        ''' Task source ID. Used for linking with another object.
        ''' </summary>
        Public Property SourceId() As String
            Get
                Return Me.GetStringValue("SourceId")
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                Me.SetValue("SourceId", value)
            End Set
        End Property

        ''' <summary>
        ''' The recurring task GUID of this task.
        ''' </summary>
        Public Property RecurringTaskGuid() As String
            Get
                ' Kept in AppData, not in a table column.
                Return CType(Me.AppData("RecurringTaskGuid"), String)
            End Get
            Set(ByVal value As String)
                Me.AppData("RecurringTaskGuid") = value
            End Set
        End Property

        ''' <summary>
        ''' The recurring task Id of this task.
        ''' </summary>
        Public Property RecurringTaskId() As Integer
            Get
                ' CInt of a missing AppData entry gives 0.
                Return CInt(Me.AppData("RecurringTaskId"))
            End Get
            Set(ByVal value As Integer)
                Me.AppData("RecurringTaskId") = value
            End Set
        End Property

        ''' <summary>
        ''' The total number of steps the task has.
        ''' </summary>
        Public ReadOnly Property TotalSteps() As Integer
            Get
                ' The steps are queried on every read, so cache the count if you need it
                ' repeatedly.
                Return TaskStep.GetTaskSteps(Me.TaskId).Count
            End Get
        End Property

        ''' <summary>
        ''' The URL to redirect the user to after the task is finished. (This custom field persists with the task. This property is only populated if a redirect exists.)
        ''' </summary>
        Public Property RedirectUrl() As String
            Get
                Dim value As String = CType(Me.CustomFields("RedirectUrl"), String)
                ' Both null and empty come back as String.Empty.
                If String.IsNullOrEmpty(value) Then
                    Return String.Empty
                Else
                    Return value
                End If
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                Me.CustomFields("RedirectUrl") = value

                ' CustomFields is written directly, not through SetValue, so the row status is
                ' updated here by hand.
                Me.UpdateRowModifiedStatus()
            End Set
        End Property

        Protected Overrides Sub ValidateKeys()
            If Me.TaskId <= 0 Then
                Throw New ArgumentOutOfRangeException("TaskId", "The TaskId is invalid.")
            End If
        End Sub

        ''' <summary>
        ''' Retrieve a list of pending tasks for a given server.
        ''' </summary>
        ''' <param name="serverId">The ServerId.</param>
        ''' <returns>An ObjectList listing pending tasks.</returns>
        Public Shared Function GetPendingTasks(ByVal serverId As Integer) As ObjectList
            Dim obj As New Task()

            Dim li As New WhereList()
            li.Add("ServerId", ColumnOperator.Equal, serverId)
            li.Add("Status", ColumnOperator.In, New Integer() {0, 2})

            ' API callers who are neither a top-level user nor a top-level sub-admin only see
            ' tasks belonging to their object owner.
            If Utility.IsApiRequest() Then
                Dim currentUser As SolneZa.SDK.Objects.User = Session.GetCurrentUser()
                If currentUser.UserType <> UserType.SubAdmin AndAlso Not currentUser.IsTopLevelSubAdmin() Then
                    li.Add("UserId", ColumnOperator.Equal, SecurityManager.GetCurrentUserObjectOwner())
                End If
            End If

            Return obj.GetObjectList(li)
        End Function

        ''' <summary>
        ''' Retrieve the list of tasks for a user.
        ''' </summary>
        ''' <param name="userId">The UserId of the user owning the tasks.</param>
        ''' <returns>An ObjectList listing the Tasks.</returns>
        Public Shared Function GetTasks(ByVal userId As Integer) As ObjectList
            Dim obj As New Task()

            Dim li As New WhereList()
            li.Add("UserId", userId)

            Return obj.GetObjectList(li)
        End Function

        ''' <summary>
        ''' Retrieve the list of tasks for a given startdate and enddate.
        ''' </summary>
        ''' <param name="startDate">The task start time.</param>
        ''' <param name="endDate">The task end time.</param>
        ''' <param name="notExecuted">True to include Not Executed tasks and False to exclude them.</param>
        ''' <param name="executing">True to include Executing tasks and False to exclude them.</param>
        ''' <param name="completed">True to include Completed tasks and False to exclude them.</param>
        ''' <param name="canceled">True to include Canceled tasks and False to exclude them.</param>
        ''' <param name="error">True to include tasks with an Error status and False to exclude them.</param>
        ''' <param name="serverId">The ServerId to filter by.</param>
        ''' <param name="source">A task source to filter by.</param>
        ''' <param name="sourceId">A task source ID to filter by.</param>
        ''' <returns>An ObjectList listing the Tasks.</returns>
        Public Shared Function GetTasks(ByVal startDate As DateTime, ByVal endDate As DateTime, ByVal notExecuted As Boolean, ByVal executing As Boolean, ByVal completed As Boolean, ByVal canceled As Boolean, ByVal [error] As Boolean, ByVal serverId As Integer, ByVal source As String, ByVal sourceId As String) As ObjectList
            Dim obj As New Task()

            Dim li As New WhereList()

            ' Non-UTC bounds are converted so they compare with the UTC FilterTime column.
            ' ToUniversalTime treats Unspecified as local time.
            If startDate.Kind <> DateTimeKind.Utc Then
                startDate = startDate.ToUniversalTime()
            End If
            If endDate.Kind <> DateTimeKind.Utc Then
                endDate = endDate.ToUniversalTime()
            End If

            ' Both ends of the range are inclusive.
            li.Add("FilterTime", ColumnOperator.GreaterOrEqualTo, startDate)
            li.Add("FilterTime", ColumnOperator.LowerOrEqualTo, endDate)

            ' A serverId of zero or less applies no server filter.
            If serverId > 0 Then
                li.Add("ServerId", serverId)
            End If

            ' A null or empty source or sourceId applies no filter on that column.
            If String.IsNullOrEmpty(source) = False Then
                li.Add("Source", source)
            End If

            If String.IsNullOrEmpty(sourceId) = False Then
                li.Add("SourceId", sourceId)
            End If

            ' In the web environment, users with the NonAdminUsers permission are limited to their
            ' own tasks.
            If Utility.IsWebEnvironment() Then
                If SecurityManager.CurrentUserHasPermission(StandardPermission.NonAdminUsers) Then
                    li.Add("UserId", Session.GetCurrentUser().UserId)
                End If
            End If

            ' Determine TaskStatus filter
            Dim statusFilter As Integer() = Nothing
            Array.Resize(statusFilter, 0)

            ' Each selected flag grows the array and writes its status codes into the new last
            ' slots. For example, notExecuted and completed give {0, 2, 3}.
            ' Not executed covers the tasks waiting for their time (Scheduled, 2) as well.
            If notExecuted Then
                ReDim Preserve statusFilter(statusFilter.Length + 1)
                statusFilter(statusFilter.Length - 2) = TaskStatus.NotExecuted
                statusFilter(statusFilter.Length - 1) = TaskStatus.Scheduled
            End If

            If executing Then
                ReDim Preserve statusFilter(statusFilter.Length)
                statusFilter(statusFilter.Length - 1) = TaskStatus.Executing
            End If

            If completed Then
                ReDim Preserve statusFilter(statusFilter.Length)
                statusFilter(statusFilter.Length - 1) = TaskStatus.Completed
            End If

            If canceled Then
                ReDim Preserve statusFilter(statusFilter.Length)
                statusFilter(statusFilter.Length - 1) = TaskStatus.Canceled
            End If

            If [error] Then
                ReDim Preserve statusFilter(statusFilter.Length)
                statusFilter(statusFilter.Length - 1) = TaskStatus.TaskError
            End If

            ' When no status flag is set, the list would be empty, so a single -1 is added and the
            ' In clause always has at least one value.
            If statusFilter.Length = 0 Then
                ReDim Preserve statusFilter(statusFilter.Length)
                statusFilter(statusFilter.Length - 1) = -1
            End If

            li.Add("Status", ColumnOperator.In, statusFilter)

            ' This can add a second UserId condition on top of the web-environment one.
            If Utility.IsApiRequest() Then
                Dim currentUser As SolneZa.SDK.Objects.User = Session.GetCurrentUser()
                If currentUser.UserType <> UserType.SubAdmin AndAlso Not currentUser.IsTopLevelSubAdmin() Then
                    li.Add("UserId", ColumnOperator.Equal, SecurityManager.GetCurrentUserObjectOwner())
                End If
            End If

            Return obj.GetObjectList(li)
        End Function

        ''' <summary>
        ''' Returns all the tasks in the specified array.
        ''' </summary>
        Public Shared Function GetTasks(ByVal tasks() As Integer) As ObjectList
            Dim obj As New Task()

            Dim li As New WhereList()
            li.Add("TaskId", ColumnOperator.In, tasks)

            ' In the web environment, users with the NonAdminUsers permission only get back their
            ' own tasks from the requested IDs.
            If Utility.IsWebEnvironment() Then
                If SecurityManager.CurrentUserHasPermission(StandardPermission.NonAdminUsers) Then
                    li.Add("UserId", Session.GetCurrentUser().UserId)
                End If
            End If

            Return obj.GetObjectList(li)
        End Function

        ''' <summary>
        ''' Return all tasks for a given source and source ID.
        ''' </summary>
        Public Shared Function GetTasksForSource(ByVal source As String, ByVal sourceId As String) As ObjectList
            Dim obj As New Task()

            Dim li As New WhereList()
            li.Add("Source", source)
            li.Add("SourceId", sourceId)

            If Utility.IsWebEnvironment() Then
                If SecurityManager.CurrentUserHasPermission(StandardPermission.NonAdminUsers) Then
                    li.Add("UserId", Session.GetCurrentUser().UserId)
                End If
            End If

            Return obj.GetObjectList(li)
        End Function

        ''' <summary>
        ''' Start the task.
        ''' </summary>
        Public Sub Start()
            ' A task already Executing or Queued is left alone, so a second Start call sends no
            ' command and resets no steps.
            If Not (Me.Status = TaskStatus.Executing Or Me.Status = TaskStatus.Scheduled) Then
                ' Update all the task steps, setting them to NotExecuted
                For Each currentStep As TaskStep In TaskStep.GetTaskSteps(Me.TaskId)
                    currentStep.Status = StepStatus.NotExecuted
                    currentStep.Save()
                Next

                Dim cmds As New ModuleCommands()
                cmds.StartTask(SolneZa.SDK.Objects.Server.GetServerFromCache(Me.ServerId), Me.TaskId)
            End If
        End Sub

        ''' <summary>
        ''' Cancel the task.
        ''' </summary>
        Public Sub Cancel()
            Dim cmds As New ModuleCommands()
            cmds.CancelTask(SolneZa.SDK.Objects.Server.GetServerFromCache(Me.ServerId), Me.TaskId)
        End Sub

        Public Overrides Function Delete() As Boolean
            ' Steps are removed only after the task row is deleted. If the base delete fails, the
            ' steps stay in place.
            If MyBase.Delete() Then
                ' Delete all steps
                TaskStep.GetTaskSteps(Me.TaskId).DeleteAll()

                Return True
            End If
            Return False
        End Function


        ''' <summary>
        ''' When the Task is retrieved in the web interface, this method will check to see if the user owns the task or if the user owns the container stored in the CustomFields().
        ''' </summary>
        Public Overrides Function CanRead() As Boolean
            ' A web user who is, or whose owner is, the container owner gets read access here.
            ' That return skips both the API hierarchy check and the base CanRead check.
            If Me.CustomFields("ContainerOwnerId") IsNot Nothing AndAlso Utility.IsWebEnvironment() Then
                Dim currentUser As SolneZa.SDK.Objects.User = Session.GetCurrentUser()
                Dim containerOwnerId As Integer = CInt(Me.CustomFields("ContainerOwnerId"))

                If currentUser.UserId = containerOwnerId Or currentUser.OwnerId = containerOwnerId Then
                    Return True
                End If
            End If


            ' API callers outside the task owner's hierarchy are denied even when the base class
            ' would allow the read.
            If Utility.IsApiRequest() Then
                If Not SecurityManager.CheckObjectHierarchyForCurrentUser(Me.UserId) Then
                    Return False
                End If
            End If

            Return MyBase.CanRead()
        End Function

        Public Overrides Function CanSave() As Boolean
            ' API requests can never save a task, whatever the base class allows.
            If Utility.IsApiRequest() Then
                Return False
            End If

            Return MyBase.CanSave()
        End Function

        Public Overrides Function CanDelete() As Boolean
            ' Over the API, a task in Executing status cannot be deleted. In the web environment
            ' the caller must be in the owner's hierarchy instead.
            If Utility.IsApiRequest() AndAlso Me.Status = TaskStatus.Executing Then
                Return False
            ElseIf Utility.IsWebEnvironment() Then
                If Not SecurityManager.CheckObjectHierarchyForCurrentUser(Me.UserId) Then
                    Return False
                End If
            End If

            Return MyBase.CanDelete()
        End Function

    End Class
End Namespace
