Imports System.Web.UI.WebControls
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Database
Imports SolneZa.TaskScheduler.SDK.Objects

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/RestartServiceTaskDetails.ascx: the scheduled
''' restart of the selected service, a recurring task of one "RestartServer" step (214) that the
''' query string's rtaskid names, or a new one. The step's settings are the action (ExecMethod), the
''' command line to start with (CustomCmdLine: a predefined line's Id or a custom line's key) and what
''' to do while players are connected (ImmediateReboot, OverrideCaller to wait, DenyReboot to skip).
''' The tool bar saves the task and schedules its next run, or deletes it.
''' </summary>
Partial Public Class RestartServiceTaskDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    ''' <summary>The command of the automation step that restarts a service.</summary>
    Private Const RestartCommand As String = "RestartServer"

    Private Sub RestartServiceTaskDetails_Init(sender As Object, e As EventArgs) Handles Me.Init
        AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBar_ButtonClick
    End Sub

    Private Sub RestartServiceTaskDetails_Load(sender As Object, e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        Try
            Dim service As Service = ServiceTasks.SelectedService()
            Dim game As New Game(service.GameId)
            ' The players are only counted for a game the step can query.
            TRPlayersConnected.Visible = Not String.IsNullOrEmpty(game.QueryProtocol) AndAlso game.QueryProtocol.ToUpperInvariant() <> "NONE"
            DropDownListCommandLines.Items.Add(New ListItem(String.Empty, String.Empty))
            For Each cmdLine As PredefinedCommandLine In game.CommandLines.PredefinedCmdLines
                DropDownListCommandLines.Items.Add(New ListItem(cmdLine.Description, cmdLine.Id))
            Next
            For Each cmdLine As CustomCmdLine In CustomCmdLine.GetCustomCommandLines(service.ServiceId)
                DropDownListCommandLines.Items.Add(New ListItem(cmdLine.Description, cmdLine.UniqueKeyValue))
            Next

            Dim task As RecurringTask = RecurringTask.GetSelectedRecurringTask()
            TabToolBar1.ButtonDelete.Visible = task IsNot Nothing
            If task Is Nothing Then Return
            TextBoxName.Text = task.Name
            CheckBoxEnabled.Checked = task.Enabled
            If task.Triggers.Length > 0 Then Trigger1.TaskTrigger = task.Triggers(0)
            RecordInformation1.LoadRecord(task)
            If task.Steps.Length = 0 Then Return
            Dim arguments As New XmlField(task.Steps(0).Arguments)
            DropDownListAction.SelectedValue = CStr(arguments.GetValue("ExecMethod", "RESTART")).ToLowerInvariant()
            Dim cmdLineId As String = CStr(arguments.GetValue("CustomCmdLine", String.Empty))
            If DropDownListCommandLines.Items.FindByValue(cmdLineId) IsNot Nothing Then DropDownListCommandLines.SelectedValue = cmdLineId
            RadioButtonWaitEmpty.Checked = CBool(arguments.GetValue("OverrideCaller", False))
            RadioButtonSkipRestart.Checked = CBool(arguments.GetValue("DenyReboot", False))
            RadioButtonForceRestart.Checked = Not RadioButtonWaitEmpty.Checked AndAlso Not RadioButtonSkipRestart.Checked
        Catch ex As Exception
            TabToolBar1.Message.ShowErrorMessage(ex.Message, ex)
        End Try
    End Sub

    Private Sub ToolBar_ButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
        Try
            Select Case e.Item.Value
                Case "save"
                    If Not Page.IsValid Then Return
                    SaveTask()
                Case "delete"
                    Dim task As RecurringTask = RecurringTask.GetSelectedRecurringTask()
                    If task IsNot Nothing AndAlso task.Delete() Then TabToolBar1.ButtonDelete.Visible = False
            End Select
        Catch ex As Exception
            TabToolBar1.Message.ShowErrorMessage(ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the recurring task of the service with its trigger and its one restart step, then
    ''' schedules its next run.
    ''' </summary>
    Protected Function SaveTask() As RecurringTask
        Dim service As Service = ServiceTasks.SelectedService()
        Dim task As RecurringTask = RecurringTask.GetSelectedRecurringTask()
        If task Is Nothing Then
            task = New RecurringTask()
            task.GenerateKey()
            task.UserId = service.UserId
            task.Source = service.GetType().ToString()
            task.SourceId = CStr(service.ServiceId)
        End If
        task.Name = TextBoxName.Text
        task.Enabled = CheckBoxEnabled.Checked
        task.Triggers = {Trigger1.TaskTrigger}

        Dim arguments As New XmlField()
        arguments("ServerId") = service.ServiceId
        arguments("ExecMethod") = DropDownListAction.SelectedValue.ToUpperInvariant()
        arguments("CustomCmdLine") = DropDownListCommandLines.SelectedValue
        arguments("ImmediateReboot") = RadioButtonForceRestart.Checked
        arguments("OverrideCaller") = RadioButtonWaitEmpty.Checked
        arguments("DenyReboot") = RadioButtonSkipRestart.Checked
        Dim process As ModuleProcess = ModuleProcess.GetModuleProcesses().Cast(Of ModuleProcess)().First(Function(p) p.Command = RestartCommand)
        task.Steps = {New RecurringStep With {.ModuleId = process.ModuleId, .ProcessId = process.ProcessId, .ServerId = service.ServerId, .Arguments = arguments.ToString()}}
        RecordInformation1.SaveRecord(task)
        If task.Save() Then
            task.ScheduleNextTask()
            TabToolBar1.ButtonDelete.Visible = True
        End If
        Return task
    End Function

End Class
