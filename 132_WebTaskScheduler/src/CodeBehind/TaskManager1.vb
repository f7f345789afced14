Imports SolneZa.TaskScheduler.SDK.Objects

''' <summary>
''' Code-behind of ~/Interface/TaskScheduler/UserControls/TaskManager.ascx (ASP.interface_taskscheduler_usercontrols_taskmanager_ascx):
''' the scheduler view of the tasks that the status boxes, the chosen server and the chosen service
''' (the tasks whose source id is the service's) select.
''' </summary>
Public Class TaskManager1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents LabelTaskFilter As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxNotExecuted As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxExecuting As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCompleted As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCanceled As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxError As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRServerLabel As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents Servers1 As Global.Web.Base.ServerSelection
    Protected WithEvents TRServers As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents LabelService As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServices As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LinkButtonApply As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents RadPane1 As Telerik.Web.UI.RadPane
    Protected WithEvents RadSchedulerTasks As Telerik.Web.UI.RadScheduler
    Protected WithEvents RadPane2 As Telerik.Web.UI.RadPane
    Protected WithEvents RadSplitter1 As Telerik.Web.UI.RadSplitter
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Private Sub TaskManager_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not IsPostBack Then
            DropDownListServices.Items.Add(String.Empty)
            For Each service As SolneZa.SDK.Objects.Service In SolneZa.SDK.Objects.Service.GetServices()
                DropDownListServices.Items.Add(New System.Web.UI.WebControls.ListItem(service.Name, CStr(service.ServiceId)))
            Next
            BindTasks()
        End If
    End Sub

    Private Sub LinkButtonApply_Click(sender As Object, e As EventArgs) Handles LinkButtonApply.Click
        BindTasks()
    End Sub

    ''' <summary>
    ''' Shows the tasks of the month before and after today (their filter time) with the checked
    ''' statuses, on the chosen server or on all of them.
    ''' </summary>
    Protected Sub BindTasks()
        Dim serverId As Integer = 0
        If Servers1.DropDownList IsNot Nothing Then
            Integer.TryParse(Servers1.DropDownList.SelectedValue, serverId)
        End If
        RadSchedulerTasks.DataSource = Task.GetTasks(Date.UtcNow.AddMonths(-1), Date.UtcNow.AddMonths(1),
                                                     CheckBoxNotExecuted.Checked, CheckBoxExecuting.Checked, CheckBoxCompleted.Checked,
                                                     CheckBoxCanceled.Checked, CheckBoxError.Checked, serverId, Nothing, DropDownListServices.SelectedValue)
        RadSchedulerTasks.DataBind()
    End Sub

End Class
