''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameKeys.ascx (ASP.interface_gamehosting_usercontrols_gamekeys_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameKeys1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents GridGameKeys As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelKeys As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxKeys As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents CheckBoxHide As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReusable As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LinkButtonImport As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PanelImport As SolneZa.SDK.Web.UI.Panel

End Class
