''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceReinstall.ascx (ASP.interface_gamehosting_usercontrols_servicereinstall_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceReinstall1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabConfig As Telerik.Web.UI.RadTab
    Protected WithEvents TabAdvanced As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripReinstall As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents CheckBoxKeepWorkshopFiles As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRKeepWorkshopFiles As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelReinstallUsing As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonDefaultValues As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonConfigEditor As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents TRReinstallUsing As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderReinstallSettings As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelConfig As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewConfig As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelScheduleReinstall As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonReinstallNow As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonReinstallTime As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelCreateTime As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeReinstallTime As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelAdvanced As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewAdvanced As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageReinstall As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Private _service As SolneZa.GameHosting.SDK.Objects.Service

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        _service = ServiceTasks.SelectedService()
        If _service Is Nothing Then
            PanelContainer.Visible = False
            Return
        End If
        AddHandler CType(TabToolBar1, Web.Base.TabToolBar).ToolBar.ButtonClick, AddressOf ToolBar_ButtonClick
    End Sub

    ''' <summary>
    ''' Save schedules the reinstall: with the game's default values, or keeping the service's own
    ''' variables (the config editor's choice), now or at the chosen time.
    ''' </summary>
    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
        If e.Item.Value <> "save" Then Return
        Try
            Dim reinstallInfo As New SolneZa.GameHosting.SDK.Automation.GameHostingReinstallInfo()
            reinstallInfo.ServiceId = _service.ServiceId
            reinstallInfo.Variables = If(RadioButtonConfigEditor.Checked, _service.Variables, New SolneZa.SDK.Database.XmlField()).ToString()
            reinstallInfo.KeepWorkshopFiles = CheckBoxKeepWorkshopFiles.Checked
            Dim reinstallTime As Date = If(RadioButtonReinstallTime.Checked, ServiceTasks.SelectedTime(DateTimeReinstallTime), Date.Now)
            Dim task As SolneZa.TaskScheduler.SDK.Objects.Task = ServiceTasks.ScheduleServiceTask(_service, "ReinstallGameService", reinstallInfo, reinstallTime)
            Response.Redirect(String.Format("~/Interface/TaskScheduler/TaskStatusPopup.aspx?taskid={0}", task.TaskId), False)
        Catch ex As Exception
            CType(TabToolBar1, Web.Base.TabToolBar).Message.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
