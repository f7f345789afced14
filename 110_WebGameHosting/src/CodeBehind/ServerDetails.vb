Imports SolneZa.GameHosting.SDK.Objects.Extensions

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServerDetails.ascx (ASP.interface_gamehosting_usercontrols_serverdetails_ascx): the controls its compiled class assigns, and the
''' page logic: the server's game hosting tab (paths, folder templates, sharing, fast downloads,
''' voice limits, no new services), a dynamic part of the server's details saved with the server
''' into the game hosting settings the SDK's server reads.
''' </summary>
Public Class ServerDetails
    Inherits SolneZa.SDK.Web.UI.DynamicUserControl

    Protected WithEvents CheckBoxGameHostingEnabled As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxGameMonitorEnabled As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxKeepSteamFilesUpdated As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxDisableNewServices As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelGameFilesPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxGameFilesPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelUserFilesPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUserFilesPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelFolderTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFolderTemplate As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorTemplate As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents CheckBoxEnableSharing As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelShareMethod As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListShareMethod As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TextBoxFastDownloadSavePath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRFastDownloadSavePath As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelFastDownloadFolderTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFastDownloadFolderTemplate As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRFastDownloadFolderTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelFastDownloadUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFastDownloadUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRFastDownloadUrl As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxEnableTSDNS As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelTSDNSExe As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxTSDNSExe As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRFastDownloadSource As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRKeepCopy As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRSeparateVoiceServices As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRSeparateVoiceSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRShareMethod As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRShareSource As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRTSDNSDomains As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRTSDNSExe As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRTSDNSIni As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents ServersFastDownload As Global.Web.Base.ServerSelection
    Protected WithEvents CheckBoxEnableFastDownload As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSeparateVoiceServices As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSeparateVoiceSlots As SolneZa.SDK.Web.UI.CheckBox

    Protected WithEvents LabelFastDownloadSavePath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PanelGameHosting As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

    Public Overrides Sub ParentCallback(sender As Object, e As SolneZa.SDK.Web.UI.DynamicControlCallbackArgs)
        If e.Action <> "Save" OrElse Not TypeOf e.Object Is SolneZa.SDK.Objects.Server Then Return
        Try
            Dim server As SolneZa.SDK.Objects.Server = CType(e.Object, SolneZa.SDK.Objects.Server)
            Dim settings As SolneZa.SDK.Database.XmlField = server.GetGameHostingModuleSettings()
            settings.SetValue("DisableNewServices", CheckBoxDisableNewServices.Checked)
            settings.SetValue("GameFilesPath", TextBoxGameFilesPath.Text.Trim())
            settings.SetValue("UserFilesPath", TextBoxUserFilesPath.Text.Trim())
            settings.SetValue("FolderTemplate", TextBoxFolderTemplate.Text.Trim())
            settings.SetValue("EnableFileSharing", CheckBoxEnableSharing.Checked)
            settings.SetValue("EnableFastDownload", CheckBoxEnableFastDownload.Checked)
            settings.SetValue("FastDownloadSavePath", TextBoxFastDownloadSavePath.Text.Trim())
            settings.SetValue("FastDownloadFolderTemplate", TextBoxFastDownloadFolderTemplate.Text.Trim())
            settings.SetValue("FastDownloadUrl", TextBoxFastDownloadUrl.Text.Trim())
            settings.SetValue("SeparateVoiceServices", CheckBoxSeparateVoiceServices.Checked)
            settings.SetValue("SeparateVoiceSlots", CheckBoxSeparateVoiceSlots.Checked)
            server.SaveGameHostingModuleSettings(settings)
        Catch ex As Exception
            e.ErrorMessage = ex.Message
            e.ReturnStatus = SolneZa.SDK.Integration.ReturnStatus.AbortError
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        Dim selected As SolneZa.SDK.Objects.Server = SolneZa.SDK.Objects.Server.GetSelectedServer()
        If selected Is Nothing OrElse selected.ServerId < 1 Then Return
        Dim server As New SolneZa.GameHosting.SDK.Objects.Server(selected.ServerId)
        CheckBoxDisableNewServices.Checked = server.DisableNewServices
        TextBoxGameFilesPath.Text = server.GameFilesPath
        TextBoxUserFilesPath.Text = server.UserFilesPath
        TextBoxFolderTemplate.Text = server.FolderTemplate
        CheckBoxEnableSharing.Checked = server.EnableFileSharing
        CheckBoxEnableFastDownload.Checked = server.EnableFastDownload
        TextBoxFastDownloadSavePath.Text = server.FastDownloadSavePath
        TextBoxFastDownloadFolderTemplate.Text = server.FastDownloadFolderTemplate
        TextBoxFastDownloadUrl.Text = server.FastDownloadUrl
        CheckBoxSeparateVoiceServices.Checked = server.SeparateVoiceServices
        CheckBoxSeparateVoiceSlots.Checked = server.SeparateVoiceSots
    End Sub

End Class
