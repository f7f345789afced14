''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceScriptTasks.ascx (ASP.interface_gamehosting_usercontrols_servicescripttasks_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceScriptTasks1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents GridServiceScheduledTasks As ASP.interface_base_usercontrols_grid_grid_ascx
    Protected WithEvents LabelTaskType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTaskType As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LinkButtonNewTask As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PanelNewTask As SolneZa.SDK.Web.UI.Panel

End Class
