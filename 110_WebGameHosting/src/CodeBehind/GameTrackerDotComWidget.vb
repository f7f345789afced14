''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/Widgets/GameTrackerDotComWidget.ascx (ASP.interface_gamehosting_usercontrols_widgets_gametrackerdotcomwidget_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameTrackerDotComWidget
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelSettingsLegend As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelServiceId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServices As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelRefreshInterval As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxRefreshInterval As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelCpuIntervalSeconds As SolneZa.SDK.Web.UI.Label
    Protected WithEvents GroupBoxGeneralSettings As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents LabelFeatures As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelTheme As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListThemes As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents CheckBoxShowCurrentPlayers As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxShowCurrentMap As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRCurrentMap As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxShowTopPlayers As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRTopPlayers As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxShowBlogs As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents GroupBoxGameTrackerFeatures As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents PanelStats As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents ButtonSave As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PanelSave As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents XmlHttpPanel1 As SolneZa.SDK.Web.UI.XmlHttpPanel

    Public Property Dock As Telerik.Web.UI.RadDock

End Class
