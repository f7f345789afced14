''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameCustomVariables.ascx (ASP.interface_gamehosting_usercontrols_gamecustomvariables_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameCustomVariables1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabCustomVariables As Telerik.Web.UI.RadTab
    Protected WithEvents TabDefaultVariables As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripVariables As Telerik.Web.UI.RadTabStrip
    Protected WithEvents GridCustomVariables As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewCustomVariables As Telerik.Web.UI.RadPageView
    Protected WithEvents GridDefaultVariables As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewDefaultVariables As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageVariables As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


    ''' <summary>
    ''' The custom variables grid lists the selected game's variables (its add link takes the game's
    ''' id for $[gameid]); the default variables grid lists the service's default variables.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim game As SolneZa.GameHosting.SDK.Objects.Game = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame()
        If game Is Nothing Then Return
        Dim custom As Global.Web.Base.Grid = TryCast(GridCustomVariables, Global.Web.Base.Grid)
        If custom IsNot Nothing Then
            If custom.AddNewUrl IsNot Nothing Then custom.AddNewUrl = custom.AddNewUrl.Replace("$[gameid]", CStr(game.GameId))
            If custom.Grid IsNot Nothing Then custom.Grid.DataSource = game.CustomVariables
        End If
        Dim defaults As Global.Web.Base.Grid = TryCast(GridDefaultVariables, Global.Web.Base.Grid)
        If defaults IsNot Nothing AndAlso defaults.Grid IsNot Nothing Then
            defaults.Grid.DataSource = SolneZa.SDK.Objects.DefaultVariable.GetDefaultVariables(GetType(SolneZa.GameHosting.SDK.Objects.Service).ToString())
        End If
    End Sub

End Class
