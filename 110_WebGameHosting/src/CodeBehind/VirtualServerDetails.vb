Imports SolneZa.GameHosting.SDK.Objects.Extensions

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/VirtualServerDetails.ascx (ASP.interface_gamehosting_usercontrols_virtualserverdetails_ascx): the controls its compiled class assigns, and the
''' page logic: a virtual server's game hosting settings (paths, folder template, service and slot
''' limits, the games the automation may put on it: none picked is all), a dynamic part of the server's details saved with the server into the settings that
''' 215's Server reads.
''' </summary>
Public Class VirtualServerDetails
    Inherits SolneZa.SDK.Web.UI.DynamicUserControl

    Protected WithEvents CheckBoxDisableNewServices As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelUserFilesPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUserFilesPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents Label1 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LinuxMountInstructions As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents LabelFolderTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFolderTemplate As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorTemplate As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelServiceLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelSlotLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxSlotLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckBoxSeparateVoiceServices As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelVoiceServiceLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxVoiceServiceLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TRSeparateVoiceServices As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxSeparateVoiceSlots As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelVoiceSlotLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxVoiceSlotLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TRSeparateVoiceSlots As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelAllowedGames As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxAllowedGames As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents CheckBoxSkipSuspendedServices As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCustomGameFilesPath As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelGameFilesPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxGameFilesPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRCustomGameFilesPath As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PanelGameHosting As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

    Public Overrides Sub ParentCallback(sender As Object, e As SolneZa.SDK.Web.UI.DynamicControlCallbackArgs)
        If e.Action <> "Save" OrElse Not TypeOf e.Object Is SolneZa.SDK.Objects.Server Then Return
        Try
            Dim svr As SolneZa.SDK.Objects.Server = CType(e.Object, SolneZa.SDK.Objects.Server)
            Dim settings As SolneZa.SDK.Database.XmlField = svr.GetGameHostingModuleSettings()
            settings.SetValue("DisableNewServices", CheckBoxDisableNewServices.Checked)
            settings.SetValue("UserFilesPath", TextBoxUserFilesPath.Text.Trim())
            settings.SetValue("FolderTemplate", TextBoxFolderTemplate.Text.Trim())
            settings.SetValue("MaxServices", CInt(NumericTextBoxServiceLimit.Value.GetValueOrDefault()))
            settings.SetValue("MaxSlots", CInt(NumericTextBoxSlotLimit.Value.GetValueOrDefault()))
            settings.SetValue("SeparateVoiceServices", CheckBoxSeparateVoiceServices.Checked)
            settings.SetValue("MaxVoiceServices", CInt(NumericTextBoxVoiceServiceLimit.Value.GetValueOrDefault()))
            settings.SetValue("SeparateVoiceSlots", CheckBoxSeparateVoiceSlots.Checked)
            settings.SetValue("MaxVoiceSlots", CInt(NumericTextBoxVoiceSlotLimit.Value.GetValueOrDefault()))
            settings.SetValue("SkipSuspendedServices", CheckBoxSkipSuspendedServices.Checked)
            settings.SetValue("VSUseCustomGameFiles", CheckBoxCustomGameFilesPath.Checked)
            If CheckBoxCustomGameFilesPath.Checked Then settings.SetValue("GameFilesPath", TextBoxGameFilesPath.Text.Trim())
            Dim games As String() = ListBoxAllowedGames.Items.Cast(Of System.Web.UI.WebControls.ListItem)().Where(Function(i) i.Selected).Select(Function(i) i.Value).ToArray()
            settings.SetValue("GameHostingModule_SupportedGames", If(games.Length > 0, games, {"*"}))
            svr.SaveGameHostingModuleSettings(settings)
        Catch ex As Exception
            e.ErrorMessage = ex.Message
            e.ReturnStatus = SolneZa.SDK.Integration.ReturnStatus.AbortError
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        Dim selected As SolneZa.SDK.Objects.Server = SolneZa.SDK.Objects.Server.GetSelectedServer()
        If selected Is Nothing Then Return
        Dim svr As New SolneZa.GameHosting.SDK.Objects.Server(selected.ServerId)
        CheckBoxDisableNewServices.Checked = svr.DisableNewServices
        TextBoxUserFilesPath.Text = svr.UserFilesPath
        TextBoxFolderTemplate.Text = svr.FolderTemplate
        NumericTextBoxServiceLimit.Value = svr.MaxServices
        NumericTextBoxSlotLimit.Value = svr.MaxSlots
        CheckBoxSeparateVoiceServices.Checked = svr.SeparateVoiceServices
        NumericTextBoxVoiceServiceLimit.Value = svr.MaxVoiceServices
        CheckBoxSeparateVoiceSlots.Checked = svr.SeparateVoiceSots
        NumericTextBoxVoiceSlotLimit.Value = svr.MaxVoiceSlots
        CheckBoxSkipSuspendedServices.Checked = svr.SkipSuspendedServices
        CheckBoxCustomGameFilesPath.Checked = svr.VSUseCustomGameFiles
        TextBoxGameFilesPath.Text = svr.GameFilesPath
        Dim games As String() = CType(svr.GetGameHostingModuleSettings().GetValue("GameHostingModule_SupportedGames", New String() {"*"}), String())
        For Each game As SolneZa.GameHosting.SDK.Objects.Game In SolneZa.GameHosting.SDK.Objects.Game.GetGames()
            ListBoxAllowedGames.Items.Add(New System.Web.UI.WebControls.ListItem(game.NameWithOperatingSystem, CStr(game.GameId)) With {.Selected = games.Contains(CStr(game.GameId))})
        Next
    End Sub

End Class
