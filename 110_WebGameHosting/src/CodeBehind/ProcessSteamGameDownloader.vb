''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ProcessSteamGameDownloader.ascx (ASP.interface_gamehosting_usercontrols_processsteamgamedownloader_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ProcessSteamGameDownloader
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelGame As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListGame As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelSteamUser As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSteamUser As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelSteamPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSteamPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelSteamGuardCode As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSteamGuardCode As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonRequestSteamGuardCode As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents PlaceHolderSteamLogin As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelInformation As SolneZa.SDK.Web.UI.Label


    ''' <summary>The games to pick the one to download from.</summary>
    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If IsPostBack OrElse DropDownListGame.Items.Count > 0 Then Return
        For Each game As SolneZa.GameHosting.SDK.Objects.Game In SolneZa.GameHosting.SDK.Objects.Game.GetGames()
            DropDownListGame.Items.Add(New System.Web.UI.WebControls.ListItem(game.NameWithOperatingSystem, CStr(game.GameId)))
        Next
    End Sub

End Class
