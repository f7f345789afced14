''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/Games.ascx (ASP.interface_gamehosting_usercontrols_games_ascx): the controls its compiled class assigns.
''' </summary>
Public Class Games1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents GridGames As SolneZa.SDK.Web.UI.UserControl

End Class
