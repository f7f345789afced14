Imports VoiceHost = SolneZa.GameHosting.SDK.Objects.TeamSpeakServer

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/TeamSpeakServiceMassMailer.ascx (ASP.interface_gamehosting_usercontrols_teamspeakservicemassmailer_ascx):
''' the voice hosts whose voice servers' owners a mass mail goes to (several may be chosen).
''' </summary>
Public Class TeamSpeakServiceMassMailer
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelTeamSpeakServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxTeamSpeakServers As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents TRTeamSpeakServers As System.Web.UI.HtmlControls.HtmlTableRow

    Private Sub TeamSpeakServiceMassMailer_Load(sender As Object, e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        ListBoxTeamSpeakServers.DataTextField = "NameWithVersion"
        ListBoxTeamSpeakServers.DataValueField = "TeamSpeakId"
        ListBoxTeamSpeakServers.DataSource = VoiceHost.GetTeamSpeakServers()
        ListBoxTeamSpeakServers.DataBind()
    End Sub

End Class
