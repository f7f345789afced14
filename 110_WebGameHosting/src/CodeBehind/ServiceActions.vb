''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceActions.ascx (ASP.interface_gamehosting_usercontrols_serviceactions_ascx): the controls its compiled class assigns and the handlers it wires.
''' </summary>
Public Class ServiceActions
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RepeaterCustomActions As System.Web.UI.WebControls.Repeater
    Protected WithEvents PlaceHolderCustomActions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents RadScriptBlock As Telerik.Web.UI.RadScriptBlock
    Protected WithEvents LabelSendEmail As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListEmailTemplates As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LinkButtonSendEmail As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents PlaceHolderSendEmail As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonSuspendService As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelSuspendDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRSuspendService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRBelowSuspendService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LinkButtonEnableService As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelEnableDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TREnableService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRBelowEnableService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderSuspendEnable As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonAdvancedSettings As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelAdvancedSettings As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelStartup As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServiceStartup As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelPriority As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServicePriority As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelAffinity As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ServiceAffinity As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents TRAffinity As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents ButtonChangeAdvancedSettings As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelAdvancedSettings As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderAdvancedSettings As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonChangeSlots As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelChangeSlotsHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxSlots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelPackageSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelMaxSlotsReminder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxUpdateWindowsFirewall As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRUpdateWindowsFirewall As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents ButtonRepair As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelRepairOptions As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderRepairPermissions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents HyperLinkMove As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents LabelMoveHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRMoveService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRBelowMoveService As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderMoveService As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonDeleteService As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelDeleteHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelScheduleDeletion As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonDeleteNow As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonDeleteTime As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelDeleteTime As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeDeletionTime As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents ButtonDeleteService As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelDeleteSchedule As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderDeleteService As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonDetachService As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelDetachHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelDetachWarning As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ButtonDetachService As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelDetachService As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderDetachService As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelMinSlotsReminder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonPublic As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonPrivate As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents ButtonChangeSlots As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelChangeSlots As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderChangeSlots As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonChangeOwner As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelChangeOwnerHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelChangeOwner As SolneZa.SDK.Web.UI.Label
    Protected WithEvents UsersServiceOwner As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents ButtonChangeOwner As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelChangeOwner As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderChangeOwner As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonSetBillingInfo As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelSetBillingInfoHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelBillingId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxBillingId As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelBillingStatus As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListBillingStatus As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents ButtonSetBillingInfo As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelSetBillingInfo As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PlaceHolderSetBillindInfo As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents HyperLinkReinstall As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents LabelReinstallHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderReinstall As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LinkButtonRepairPermissions As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelRepairPermissionsHint As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxUpdateRunAs As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRUpdateRunAs As System.Web.UI.HtmlControls.HtmlTableRow

    Protected ReadOnly Property LinkButton_CustomTask As String
        Get
            Return GetLocalResourceMessage("LinkButton_CustomTask")
        End Get
    End Property

    Private _service As SolneZa.GameHosting.SDK.Objects.Service

    ''' <summary>
    ''' Shows the selected service's actions: suspend or enable, startup and priority, slots,
    ''' billing, move and reinstall links, delete now or at a time.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        _service = ServiceTasks.SelectedService()
        If _service Is Nothing Then Return

        HyperLinkMove.NavigateUrl = String.Format(HyperLinkMove.NavigateUrl, _service.ServiceId)
        HyperLinkReinstall.NavigateUrl = String.Format(HyperLinkReinstall.NavigateUrl, _service.ServiceId)

        If Not IsPostBack Then
            For Each startup As SolneZa.SDK.Objects.ServiceStartup In [Enum].GetValues(GetType(SolneZa.SDK.Objects.ServiceStartup))
                DropDownListServiceStartup.Items.Add(New System.Web.UI.WebControls.ListItem(startup.ToString(), CStr(CInt(startup))))
            Next
            For Each priority As ProcessPriorityClass In [Enum].GetValues(GetType(ProcessPriorityClass))
                DropDownListServicePriority.Items.Add(New System.Web.UI.WebControls.ListItem(priority.ToString(), CStr(CInt(priority))))
            Next
            For Each status As SolneZa.SDK.Objects.BillingStatus In [Enum].GetValues(GetType(SolneZa.SDK.Objects.BillingStatus))
                DropDownListBillingStatus.Items.Add(New System.Web.UI.WebControls.ListItem(status.ToString(), CStr(CInt(status))))
            Next
            DropDownListServiceStartup.SelectedValue = CStr(CInt(_service.Startup))
            DropDownListServicePriority.SelectedValue = CStr(CInt(_service.Priority))
            DropDownListBillingStatus.SelectedValue = CStr(CInt(_service.BillingStatus))
            TextBoxBillingId.Text = _service.BillingId
            NumericTextBoxSlots.Value = _service.Slots
            RadioButtonPrivate.Checked = _service.Private
            RadioButtonPublic.Checked = Not _service.Private
            RadioButtonDeleteNow.Checked = True
            ' The game's custom actions (its scripts of the custom action event) that the user may
            ' run on this service's server.
            RunAction(Sub()
                          Dim server As SolneZa.SDK.Objects.Server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(_service.ServerId)
                          Dim actions As List(Of SolneZa.GameHosting.SDK.Objects.GameScript) = _service.Game.AllScripts.Cast(Of SolneZa.GameHosting.SDK.Objects.GameScript)().Where(
                              Function(script) script.ServiceEvent = SolneZa.GameHosting.SDK.Objects.ServiceEvent.CustomAction AndAlso
                                  (script.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Any OrElse script.OperatingSystem = server.OperatingSystem) AndAlso
                                  script.CurrentUserHasExecutePermission(server, _service)).ToList()
                          PlaceHolderCustomActions.Visible = actions.Count > 0
                          RepeaterCustomActions.DataSource = actions
                          RepeaterCustomActions.DataBind()
                      End Sub)
        End If
        ShowSuspendState()
    End Sub

    Private Sub ShowSuspendState()
        Dim suspended As Boolean = _service.Startup = SolneZa.SDK.Objects.ServiceStartup.Disabled
        TRSuspendService.Visible = Not suspended
        TRBelowSuspendService.Visible = Not suspended
        TREnableService.Visible = suspended
        TRBelowEnableService.Visible = suspended
    End Sub

    ''' <summary>Runs an action on the service and shows its error, if any.</summary>
    Private Sub RunAction(action As Action)
        Try
            action()
        Catch ex As Exception
            Message1.ShowErrorMessage(ex)
        End Try
    End Sub

    Protected Sub LinkButtonSuspendService_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LinkButtonSuspendService.Click
        RunAction(Sub() _service.Suspend())
        ShowSuspendState()
    End Sub

    Protected Sub LinkButtonEnableService_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LinkButtonEnableService.Click
        RunAction(Sub() _service.Unsuspend(False, False))
        ShowSuspendState()
    End Sub

    Protected Sub TogglePanel(ByVal sender As Object, ByVal e As EventArgs) Handles LinkButtonAdvancedSettings.Click, LinkButtonChangeSlots.Click, LinkButtonDeleteService.Click, LinkButtonSetBillingInfo.Click, LinkButtonRepairPermissions.Click
        Dim panel As System.Web.UI.WebControls.Panel = If(sender Is LinkButtonAdvancedSettings, PanelAdvancedSettings, If(sender Is LinkButtonChangeSlots, PanelChangeSlots, If(sender Is LinkButtonDeleteService, PanelDeleteSchedule, If(sender Is LinkButtonRepairPermissions, PanelRepairOptions, CType(PanelSetBillingInfo, System.Web.UI.WebControls.Panel)))))
        panel.Visible = Not panel.Visible
    End Sub

    ''' <summary>Startup and priority are saved and handed to the service manager.</summary>
    Protected Sub ButtonChangeAdvancedSettings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonChangeAdvancedSettings.Click
        RunAction(Sub()
                      _service.Startup = CType(CInt(DropDownListServiceStartup.SelectedValue), SolneZa.SDK.Objects.ServiceStartup)
                      _service.Priority = CType(CInt(DropDownListServicePriority.SelectedValue), ProcessPriorityClass)
                      _service.Save()
                      _service.Configure()
                  End Sub)
        ShowSuspendState()
    End Sub

    ''' <summary>Slots stay within the game's minimum and maximum.</summary>
    Protected Sub ButtonChangeSlots_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonChangeSlots.Click
        Dim slots As Integer = CInt(NumericTextBoxSlots.Value.GetValueOrDefault())
        If slots < _service.Game.MinSlots OrElse slots > _service.Game.MaxSlots Then
            LabelMinSlotsReminder.Visible = slots < _service.Game.MinSlots
            LabelMaxSlotsReminder.Visible = slots > _service.Game.MaxSlots
            Return
        End If
        RunAction(Sub()
                      _service.Slots = slots
                      _service.Private = RadioButtonPrivate.Checked
                      _service.Save()
                      _service.Configure()
                  End Sub)
        PanelChangeSlots.Visible = False
    End Sub

    Protected Sub ButtonSetBillingInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSetBillingInfo.Click
        RunAction(Sub()
                      _service.BillingId = TextBoxBillingId.Text
                      _service.BillingStatus = CType(CInt(DropDownListBillingStatus.SelectedValue), SolneZa.SDK.Objects.BillingStatus)
                      _service.Save()
                  End Sub)
        PanelSetBillingInfo.Visible = False
    End Sub

    ''' <summary>Deletion is the automation's delete job, now or at the chosen time.</summary>
    Protected Sub ButtonDeleteService_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDeleteService.Click
        RunAction(Sub()
                      Dim deletionInfo As New SolneZa.GameHosting.SDK.Automation.GameHostingDeletionInfo()
                      deletionInfo.ServiceIds = {_service.ServiceId}
                      deletionInfo.UserId = _service.UserId
                      Dim deleteTime As Date = If(RadioButtonDeleteTime.Checked, ServiceTasks.SelectedTime(DateTimeDeletionTime), Date.Now)
                      Dim task As SolneZa.TaskScheduler.SDK.Objects.Task = ServiceTasks.ScheduleServiceTask(_service, "DeleteProcess", deletionInfo, deleteTime)
                      Response.Redirect(String.Format("~/Interface/TaskScheduler/TaskStatusPopup.aspx?taskid={0}", task.TaskId), False)
                  End Sub)
    End Sub

    ''' <summary>
    ''' Repair is the automation's server repair job for this service alone: its firewall rules
    ''' and, when ticked, its run-as account set up again.
    ''' </summary>
    Protected Sub ButtonRepair_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonRepair.Click
        RunAction(Sub()
                      Dim repair As New SolneZa.SDK.Database.XmlField()
                      repair.SetValue("ServerId", _service.ServerId)
                      repair.SetValue("ServiceId", _service.ServiceId)
                      repair.SetValue("ConfigureFirewall", CheckBoxUpdateWindowsFirewall.Checked)
                      repair.SetValue("SwitchAccount", CheckBoxUpdateRunAs.Checked)
                      Dim task As SolneZa.TaskScheduler.SDK.Objects.Task = ServiceTasks.ScheduleServiceTask(_service, "ReinstallServer", repair.ToString(), Date.Now)
                      Response.Redirect(String.Format("~/Interface/TaskScheduler/TaskStatusPopup.aspx?taskid={0}", task.TaskId), False)
                  End Sub)
    End Sub

    ''' <summary>A custom action is not offered while the service's installation has failed (its scripts are not there).</summary>
    Protected Sub CustomActionLoad(ByVal sender As Object, ByVal e As EventArgs)
        If _service IsNot Nothing AndAlso _service.StatusFromDb.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Unknown Then CType(sender, System.Web.UI.WebControls.WebControl).Enabled = False
    End Sub

    ''' <summary>
    ''' Runs the clicked custom action on the service through the SDK's custom script handler, as
    ''' the service page's script icons run it: its argument names the script (script|mod|game).
    ''' </summary>
    Protected Sub ExecuteCustomAction(ByVal sender As Object, ByVal e As EventArgs)
        Dim link As System.Web.UI.WebControls.LinkButton = CType(sender, System.Web.UI.WebControls.LinkButton)
        Dim item As New Telerik.Web.UI.RadMenuItem() With {.Text = link.Text}
        item.Attributes("ScriptId") = link.CommandArgument
        Call New SolneZa.GameHosting.SDK.Web.PostBackIconEventHandlers.CustomScriptHandler().ClickHandler(item, e)
    End Sub

End Class
