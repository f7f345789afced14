''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/SubUserDetails.ascx (ASP.interface_gamehosting_usercontrols_subuserdetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class SubUserDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelService As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListService As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents GamePermissions1 As Web.GameHosting.GamePermissions
    Protected WithEvents TRGamePermissions As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelPermission As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelUserAccess As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelGeneralAccess As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxGeneralAccessUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelStartStop As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxStartStopUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelTeamSpeakBrowser As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxTeamSpeakBrowserUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PermissionsTable As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents TRTeamSpeakPermissions As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
