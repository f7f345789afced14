''' <summary>
''' Code-behind of ~/Interface/TaskScheduler/UserControls/TaskManager.ascx (ASP.interface_taskscheduler_usercontrols_taskmanager_ascx): the controls its compiled class assigns.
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
    Protected WithEvents Servers1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents TRServers As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents LabelService As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServices As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LinkButtonApply As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents RadPane1 As Telerik.Web.UI.RadPane
    Protected WithEvents RadSchedulerTasks As Telerik.Web.UI.RadScheduler
    Protected WithEvents RadPane2 As Telerik.Web.UI.RadPane
    Protected WithEvents RadSplitter1 As Telerik.Web.UI.RadSplitter
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
