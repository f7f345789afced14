Imports System.Reflection
Imports System.Web
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Objects
Imports SolneZa.TaskScheduler.ModuleApi
Imports SolneZa.TaskScheduler.SDK.Objects
Imports Task = SolneZa.TaskScheduler.SDK.Objects.Task
Imports TaskStep = SolneZa.TaskScheduler.SDK.Objects.TaskStep

''' <summary>
''' The task scheduler's pages (132 Web.TaskScheduler with their compiled classes in the page
''' assembly) over the tasks of deploy/db.sh's MariaDB. The login is blocked (hidden user table
''' names), so the controls run in a request with the SDK's security check off.
''' </summary>
<Collection("SDK settings")>
Public Class TaskPageTests

    Private Shared Function CreateTask(name As String, runAtUtc As Date, ParamArray stepNames As String()) As Integer
        Dim info As New TaskInfo With {.DisplayName = name, .UserId = 1, .RunOnceAt = runAtUtc}
        For Each stepName In stepNames
            info.AddStep(New StepInfo(stepName, "SolneZa", 1, 1, ""))
        Next
        Return info.CreateTask(New Server With {.ServerId = 1}).TaskId
    End Function

    ''' <summary>A page request for <paramref name="query"/> and a control of it, built as the page builds it.</summary>
    Private Shared Function CreateControl(Of T As System.Web.UI.UserControl)(query As String) As T
        HttpContext.Current = New HttpContext(New HttpRequest("", "http://localhost/x.aspx", query), New HttpResponse(IO.TextWriter.Null))
        Dim control As T = Activator.CreateInstance(Of T)()
        control.InitializeAsUserControl(CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(System.Web.UI.Page)), System.Web.UI.Page))
        Return control
    End Function

    Private Shared Sub Invoke(target As Object, method As String, ParamArray args As Object())
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Sub

    ''' <summary>The task list's "Not executed" filter (TaskManager's call) lists the tasks waiting for their time.</summary>
    <MariaDbFact>
    Public Sub TaskList_NotExecutedFilterListsScheduledTasks()
        TestDatabase.UseApplicationDatabase("solneza_web_tasks_tests")
        Dim taskId = CreateTask("waiting task", Date.UtcNow.AddHours(2), "step")
        Dim listed = Task.GetTasks(Date.UtcNow.AddDays(-1), Date.UtcNow.AddDays(1), True, False, False, False, False, 0, Nothing, Nothing)
        Assert.Contains(taskId, listed.Cast(Of Task).Select(Function(t) t.TaskId))
        Dim withoutNotExecuted = Task.GetTasks(Date.UtcNow.AddDays(-1), Date.UtcNow.AddDays(1), False, True, True, True, True, 0, Nothing, Nothing)
        Assert.DoesNotContain(taskId, withoutNotExecuted.Cast(Of Task).Select(Function(t) t.TaskId))
    End Sub

    ''' <summary>
    ''' The status pop-up of a running task shows its running step, the step's position and last log
    ''' line, and offers Cancel rather than Start.
    ''' </summary>
    <MariaDbFact>
    Public Sub StatusPopup_ShowsTheRunningStepAndItsLastLogLine()
        TestDatabase.UseApplicationDatabase("solneza_web_tasks_tests")
        Try
            Dim taskId = CreateTask("popup task", Date.UtcNow, "first step", "second step")
            Dim running As New Task(taskId) With {.Status = TaskStatus.Executing}
            running.Save()
            Dim firstStep As New TaskStep(taskId, 1) With {.Status = StepStatus.Completed}
            firstStep.Save()
            Dim secondStep As New TaskStep(taskId, 2) With {.Status = StepStatus.Executing}
            secondStep.AppendToLog("copying files", 40, False)
            secondStep.Save()

            Dim popup = CreateControl(Of ASP.interface_taskscheduler_usercontrols_taskstatuspopup_ascx)("taskid=" & taskId)
            ObjectBase.GlobalSkipSecurityCheck = True
            Invoke(popup, "ShowStatus")

            Assert.Equal("second step", CType(popup.FindControl("LabelStepName"), Label).Text)
            Assert.Equal("(2/2)", CType(popup.FindControl("LabelStepCount"), Label).Text)
            Assert.Equal("copying files", CType(popup.FindControl("LabelStepAction"), Label).Text)
            Assert.True(popup.FindControl("ButtonCancel").Visible)
            Assert.False(popup.FindControl("ButtonStart").Visible)
        Finally
            HttpContext.Current = Nothing
        End Try
    End Sub

    ''' <summary>The log of a running task lists each step under the task's name, with the running step's latest line as its current status.</summary>
    <MariaDbFact>
    Public Sub TaskLog_ShowsEachStepsLogOfARunningTask()
        TestDatabase.UseApplicationDatabase("solneza_web_tasks_tests")
        Try
            Dim taskId = CreateTask("logged task", Date.UtcNow, "unpack", "install")
            Dim running As New TaskStep(taskId, 2) With {.Status = StepStatus.Executing}
            running.AppendToLog("installing files", 10, False)
            running.Save()

            Dim log = CreateControl(Of ASP.interface_taskscheduler_usercontrols_tasklog_ascx)("taskid=" & taskId & "&debuglog=0")
            ObjectBase.GlobalSkipSecurityCheck = True
            Invoke(log, "BindLog")

            Dim repeater = CType(log.FindControl("RepeaterTaskLog"), Repeater)
            Assert.Equal("logged task", CType(repeater.Controls(0).FindControl("LabelTaskName"), Label).Text)
            Assert.Equal({"unpack", "install"}, repeater.Items.Cast(Of RepeaterItem).Select(Function(i) CType(i.FindControl("LabelTaskStepName"), Label).Text))
            Dim shownLog = String.Concat(repeater.Items(1).Controls.OfType(Of System.Web.UI.LiteralControl).Select(Function(l) l.Text))
            Assert.Contains("Current Status: <b><i>installing files</i></b>", shownLog)
        Finally
            HttpContext.Current = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The trigger editor gives back the weekly schedule it was shown, and its next run follows the
    ''' chosen weekdays: after Monday's run comes Friday, then the next Monday; a repeat of two hours
    ''' is shown in hours and kept in minutes.
    ''' </summary>
    <Fact>
    Public Sub TriggerEditor_WeeklyScheduleRunsOnTheChosenDays()
        Dim editor = CreateControl(Of ASP.interface_taskscheduler_usercontrols_trigger_ascx)("")
        Invoke(editor, "OnInit", EventArgs.Empty)
        Dim monday As New Date(2026, 1, 5, 9, 0, 0, DateTimeKind.Utc)
        editor.TaskTrigger = New Trigger With {.TriggerType = TriggerType.Weekly, .RepeatEvery = 120, .RepeatFor = 240,
            .Weekly = New TriggerWeekly With {.StartTimeUtc = monday, .RecurWeeks = 1, .Days = Days.Monday Or Days.Friday}}
        Assert.Equal("1", CType(editor.FindControl("DropDownListRepeatInterval"), DropDownList).SelectedValue)

        Dim edited As Trigger = editor.TaskTrigger
        Assert.Equal(TriggerType.Weekly, edited.TriggerType)
        Assert.Equal(Days.Monday Or Days.Friday, edited.Weekly.Days)
        Assert.Equal(120, edited.RepeatEvery)
        edited.RepeatEvery = 0
        Assert.Equal(monday.AddDays(4), RecurringTask.GetNextRunTimeUtc(monday.AddHours(1), {edited}))
        Assert.Equal(monday.AddDays(7), RecurringTask.GetNextRunTimeUtc(monday.AddDays(4).AddHours(1), {edited}))
        HttpContext.Current = Nothing
    End Sub

End Class
