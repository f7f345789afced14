''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameServerSettings/ConfigEditor.ascx (ASP.interface_gamehosting_usercontrols_gameserversettings_configeditor_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ConfigEditor1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadPanelbarConfigEditors As Telerik.Web.UI.RadPanelBar

End Class
