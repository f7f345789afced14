''' <summary>
''' Code-behind of ~/Interface/GameHosting/GameScriptAllowedGamesDialog.aspx (ASP.interface_gamehosting_gamescriptallowedgamesdialog_aspx): the controls its compiled class assigns.
''' </summary>
Public Class GameScriptAllowedGamesDialog
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents GameScriptAllowedGamesDialog1 As Web.GameHosting.GameScriptAllowedGamesDialog1

End Class
