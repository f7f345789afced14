''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ApiSettings.ascx (ASP.interface_gamehosting_usercontrols_apisettings_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ApiSettings
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents LabelServerSelection As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServerSelection As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxServers As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents LabelTeamspeakServerSelection As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTeamspeakServerSelection As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelTeamspeakServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxTeamspeakServers As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents CheckBoxFailIfServiceDoesNotExist As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxFailIfServiceDoesNotExistSuspend As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PanelAdminSettings As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents LabelGameServerPackage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListGameServerPackage As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelVoiceServerPackage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListVoiceServerPackage As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelTeamSpeakServerPackage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTeamSpeakServerPackage As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PanelResellerSettings As SolneZa.SDK.Web.UI.Panel

End Class
