''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/TeamSpeakServiceMassMailer.ascx (ASP.interface_gamehosting_usercontrols_teamspeakservicemassmailer_ascx): the controls its compiled class assigns.
''' </summary>
Public Class TeamSpeakServiceMassMailer
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelTeamSpeakServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxTeamSpeakServers As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents TRTeamSpeakServers As System.Web.UI.HtmlControls.HtmlTableRow

End Class
