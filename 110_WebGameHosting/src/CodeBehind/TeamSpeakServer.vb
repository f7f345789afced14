''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ObjectSelection/TeamSpeakServer.ascx
''' (ASP.interface_gamehosting_usercontrols_objectselection_teamspeakserver_ascx; no markup in the source).
''' </summary>
Public Class TeamSpeakServer
    Inherits SolneZa.SDK.Web.UI.UserControl

    Public Property AutoPostBack As Boolean

End Class
