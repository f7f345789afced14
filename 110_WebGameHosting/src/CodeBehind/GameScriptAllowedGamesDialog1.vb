''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameScriptAllowedGamesDialog.ascx
''' (ASP.interface_gamehosting_usercontrols_gamescriptallowedgamesdialog_ascx; no markup in the source).
''' </summary>
Public Class GameScriptAllowedGamesDialog1
    Inherits SolneZa.SDK.Web.UI.UserControl

End Class
