Imports SolneZa.GameHosting.SDK.Objects.Extensions

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServerIpDetails.ascx (ASP.interface_gamehosting_usercontrols_serveripdetails_ascx): the controls its compiled class assigns, and the
''' page logic: whether new game and voice servers may use the server IP, a dynamic part of the IP's
''' details saved with the IP into the game hosting settings the automation reads.
''' </summary>
Public Class ServerIpDetails
    Inherits SolneZa.SDK.Web.UI.DynamicUserControl

    Protected WithEvents CheckBoxUseNewGameServers As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxUseNewVoiceServers As SolneZa.SDK.Web.UI.CheckBox

    Public Overrides Sub ParentCallback(sender As Object, e As SolneZa.SDK.Web.UI.DynamicControlCallbackArgs)
        If e.Action <> "Save" OrElse Not TypeOf e.Object Is SolneZa.SDK.Objects.ServerIp Then Return
        Try
            Dim ip As SolneZa.SDK.Objects.ServerIp = CType(e.Object, SolneZa.SDK.Objects.ServerIp)
            Dim settings As SolneZa.SDK.Database.XmlField = ip.GetGameHostingModuleSettings()
            settings.SetValue(ServerIpsSettings.GameHostingEnabled, CheckBoxUseNewGameServers.Checked)
            settings.SetValue(ServerIpsSettings.VoiceHostingEnabled, CheckBoxUseNewVoiceServers.Checked)
            ip.SaveGameHostingModuleSettings(settings)
        Catch ex As Exception
            e.ErrorMessage = ex.Message
            e.ReturnStatus = SolneZa.SDK.Integration.ReturnStatus.AbortError
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        Dim ip As SolneZa.SDK.Objects.ServerIp = SolneZa.SDK.Objects.ServerIp.GetSelectedServerIp()
        If ip Is Nothing Then Return
        CheckBoxUseNewGameServers.Checked = ip.IsGameHostingEnabled()
        CheckBoxUseNewVoiceServers.Checked = ip.IsVoiceHostingEnabled()
    End Sub

End Class
