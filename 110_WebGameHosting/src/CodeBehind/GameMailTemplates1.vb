''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameMailTemplates.ascx (ASP.interface_gamehosting_usercontrols_gamemailtemplates_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameMailTemplates1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadSpell1 As Telerik.Web.UI.RadSpell
    Protected WithEvents TabInstallTemplate As Telerik.Web.UI.RadTab
    Protected WithEvents TabReinstallTemplate As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripMailTemplates As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents CheckBoxEnableCustomInstallTemplate As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents MailTemplateUserInstall As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents MailTemplateAdminInstall As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewInstallTemplate As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxEnableCustomReinstallTemplate As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents MailTemplateUserReinstall As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents MailTemplateAdminReinstall As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewReinstallTemplate As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageTemplates As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


    ' The service events whose mail the templates replace (as the automation reads them: custom
    ' templates based on the default template of the event's id): install and reinstall.
    Private Const InstallEvent As Integer = 1
    Private Const ReinstallEvent As Integer = 11

    ''' <summary>
    ''' The selected game's custom install and reinstall templates (user and admin), each named in
    ''' GameMailTemplates by its mail template's key; a section left unticked sends the system's
    ''' template (its keys are cleared).
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then SaveTemplates())
        If Not IsPostBack Then ShowTemplates()
    End Sub

    Private Sub ShowTemplates()
        Dim game As SolneZa.GameHosting.SDK.Objects.Game = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame()
        If game Is Nothing Then Return
        Dim keys As SolneZa.GameHosting.SDK.Objects.GameMailTemplates = game.MailTemplates
        Dim templates As SolneZa.SDK.Objects.ObjectList = SolneZa.SDK.Objects.CustomMailTemplate.GetCustomMailTemplates(1)
        CheckBoxEnableCustomInstallTemplate.Checked = keys.InstallUserTemplateId <> String.Empty OrElse keys.InstallAdminTemplateId <> String.Empty
        CheckBoxEnableCustomReinstallTemplate.Checked = keys.ReinstallUserTemplateId <> String.Empty OrElse keys.ReinstallAdminTemplateId <> String.Empty
        ShowTemplate(MailTemplateUserInstall, templates, keys.InstallUserTemplateId)
        ShowTemplate(MailTemplateAdminInstall, templates, keys.InstallAdminTemplateId)
        ShowTemplate(MailTemplateUserReinstall, templates, keys.ReinstallUserTemplateId)
        ShowTemplate(MailTemplateAdminReinstall, templates, keys.ReinstallAdminTemplateId)
    End Sub

    Private Shared Sub ShowTemplate(ByVal editor As SolneZa.SDK.Web.UI.UserControl, ByVal templates As SolneZa.SDK.Objects.ObjectList, ByVal key As String)
        Dim template As SolneZa.SDK.Objects.CustomMailTemplate = If(key = String.Empty, Nothing, CType(templates.FindByUniqueKey(key), SolneZa.SDK.Objects.CustomMailTemplate))
        If template IsNot Nothing AndAlso editor IsNot Nothing Then CObj(editor).Template = template.Template
    End Sub

    ''' <summary>Saves the ticked sections' templates and the game's keys to them.</summary>
    Protected Function SaveTemplates() As SolneZa.GameHosting.SDK.Objects.GameMailTemplates
        Dim message As SolneZa.SDK.Web.UI.Message = ToolBarCommand.GetMessage(TabToolBar1)
        Try
            Dim game As SolneZa.GameHosting.SDK.Objects.Game = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame()
            Dim keys As SolneZa.GameHosting.SDK.Objects.GameMailTemplates = game.MailTemplates
            Dim install As Boolean = CheckBoxEnableCustomInstallTemplate.Checked
            Dim reinstall As Boolean = CheckBoxEnableCustomReinstallTemplate.Checked
            keys.InstallUserTemplateId = If(install, SaveTemplate(MailTemplateUserInstall, keys.InstallUserTemplateId, InstallEvent), String.Empty)
            keys.InstallAdminTemplateId = If(install, SaveTemplate(MailTemplateAdminInstall, keys.InstallAdminTemplateId, InstallEvent), String.Empty)
            keys.ReinstallUserTemplateId = If(reinstall, SaveTemplate(MailTemplateUserReinstall, keys.ReinstallUserTemplateId, ReinstallEvent), String.Empty)
            keys.ReinstallAdminTemplateId = If(reinstall, SaveTemplate(MailTemplateAdminReinstall, keys.ReinstallAdminTemplateId, ReinstallEvent), String.Empty)
            keys.Save()
            ToolBarCommand.ShowSdkMessage(message, Function() SolneZa.SDK.Resources.Objects.CustomMailTemplate.Message_Saved)
            Return keys
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Saves the editor's template into the custom template that the key names, or into a new one
    ''' copied from the default template of the event, and returns its key.
    ''' </summary>
    Private Shared Function SaveTemplate(ByVal editor As SolneZa.SDK.Web.UI.UserControl, ByVal key As String, ByVal eventId As Integer) As String
        Dim templates As SolneZa.SDK.Objects.ObjectList = SolneZa.SDK.Objects.CustomMailTemplate.GetCustomMailTemplates(1)
        Dim template As SolneZa.SDK.Objects.CustomMailTemplate = If(key = String.Empty, Nothing, CType(templates.FindByUniqueKey(key), SolneZa.SDK.Objects.CustomMailTemplate))
        If template Is Nothing Then
            Dim baseTemplate = SolneZa.SDK.Objects.CustomMailTemplate.GetDefaultMailTemplates().Cast(Of SolneZa.SDK.Objects.CustomMailTemplate)().First(Function(t) Not t.IsCustom AndAlso t.TemplateId = eventId)
            Dim lastId As Integer = templates.Cast(Of SolneZa.SDK.Objects.CustomMailTemplate)().Where(Function(t) t.ModuleId = baseTemplate.ModuleId).Max(Function(t) t.TemplateId)
            template = New SolneZa.SDK.Objects.CustomMailTemplate() With {
                .ModuleId = baseTemplate.ModuleId, .TemplateId = lastId + 1, .UserId = 1,
                .TypeId = baseTemplate.TypeId, .BaseTemplateId = baseTemplate.TemplateId, .Name = baseTemplate.Name, .IsCustom = True, .Enabled = True,
                .DefaultVariableSources = baseTemplate.DefaultVariableSources}
        End If
        template.Template = CObj(editor).Template
        template.Save()
        Return template.UniqueKeyValue
    End Function

End Class
