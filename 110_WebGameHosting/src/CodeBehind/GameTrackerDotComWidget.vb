''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/Widgets/GameTrackerDotComWidget.ascx (ASP.interface_gamehosting_usercontrols_widgets_gametrackerdotcomwidget_ascx): the controls its compiled class assigns, and
''' the home page widget's settings (service, refresh interval, theme, features shown), read from
''' the widget's configuration and handed back to its container on Save.
''' </summary>
Public Class GameTrackerDotComWidget
    Inherits SolneZa.SDK.Web.Widgets.WidgetBase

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

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        SetXmlHttpPanel(XmlHttpPanel1)
    End Sub

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        Dim settings As SolneZa.SDK.Database.XmlField = If(Configuration, New SolneZa.SDK.Database.XmlField())
        For Each service As SolneZa.GameHosting.SDK.Objects.Service In SolneZa.GameHosting.SDK.Objects.Service.GetServices()
            DropDownListServices.Items.Add(New System.Web.UI.WebControls.ListItem(service.GameShortNameAndConnectionInfo, CStr(service.ServiceId)))
        Next
        Dim serviceId As String = CStr(settings.GetValue("ServiceId", String.Empty))
        If DropDownListServices.Items.FindByValue(serviceId) IsNot Nothing Then DropDownListServices.SelectedValue = serviceId
        NumericTextBoxRefreshInterval.Value = CInt(settings.GetValue("RefreshInterval", 60))
        Dim theme As String = CStr(settings.GetValue("Theme", "Default"))
        If DropDownListThemes.Items.FindByValue(theme) IsNot Nothing Then DropDownListThemes.SelectedValue = theme
        CheckBoxShowCurrentPlayers.Checked = CBool(settings.GetValue("ShowCurrentPlayers", True))
        CheckBoxShowCurrentMap.Checked = CBool(settings.GetValue("ShowCurrentMap", True))
        CheckBoxShowTopPlayers.Checked = CBool(settings.GetValue("ShowTopPlayers", True))
        CheckBoxShowBlogs.Checked = CBool(settings.GetValue("ShowBlogs", False))
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Dim settings As New SolneZa.SDK.Database.XmlField()
        settings.SetValue("ServiceId", CInt(Val(DropDownListServices.SelectedValue)))
        settings.SetValue("RefreshInterval", CInt(NumericTextBoxRefreshInterval.Value.GetValueOrDefault()))
        settings.SetValue("Theme", DropDownListThemes.SelectedValue)
        settings.SetValue("ShowCurrentPlayers", CheckBoxShowCurrentPlayers.Checked)
        settings.SetValue("ShowCurrentMap", CheckBoxShowCurrentMap.Checked)
        settings.SetValue("ShowTopPlayers", CheckBoxShowTopPlayers.Checked)
        settings.SetValue("ShowBlogs", CheckBoxShowBlogs.Checked)
        Configuration = settings
        TriggerSaveSettings(Me, New SolneZa.SDK.Web.Widgets.SaveSettingsEventArgs(settings))
    End Sub

End Class
