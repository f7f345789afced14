''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameBukGetConfig.ascx (ASP.interface_gamehosting_usercontrols_gamebukgetconfig_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameBukGetConfig
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents CheckBoxEnable As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelPluginsPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxPluginsPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelServerType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxServerType As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PanelGeneralContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
