''' <summary>
''' Code-behind of ~/Interface/TaskScheduler/UserControls/RecurringAction.ascx (ASP.interface_taskscheduler_usercontrols_recurringaction_ascx): the controls its compiled class assigns.
''' </summary>
Public Class RecurringAction
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelUserControls As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListUserControls As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents TRServer As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderUserControl As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
