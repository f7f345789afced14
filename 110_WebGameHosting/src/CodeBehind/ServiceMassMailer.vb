''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceMassMailer.ascx (ASP.interface_gamehosting_usercontrols_servicemassmailer_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceMassMailer
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxServers As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents TRServers As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelGames As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxGames As SolneZa.SDK.Web.UI.ListBox

End Class
