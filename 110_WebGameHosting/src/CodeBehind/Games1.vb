''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/Games.ascx (ASP.interface_gamehosting_usercontrols_games_ascx): the controls its compiled class assigns.
''' </summary>
Public Class Games1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents GridGames As SolneZa.SDK.Web.UI.UserControl


    ''' <summary>
    ''' The games grid lists every game (its DataSourceClass) and opens one on a click; its tool bar
    ''' gets the button that opens the import dialog (ShowImportDialog, written by the markup).
    ''' </summary>
    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim grid As Global.Web.Base.Grid = TryCast(GridGames, Global.Web.Base.Grid)
        If grid IsNot Nothing AndAlso grid.Grid IsNot Nothing Then grid.Grid.DataSource = SolneZa.GameHosting.SDK.Objects.Game.GetGames()
        If grid Is Nothing OrElse grid.ToolBar Is Nothing OrElse grid.ToolBar.ToolBar Is Nothing Then Return
        Dim button As New Telerik.Web.UI.RadToolBarButton()
        button.Text = "Import"
        button.Value = "import"
        button.PostBack = False
        button.Attributes("OnClientClick") = "ShowImportDialog();return false;"
        grid.ToolBar.ToolBar.Items.Add(button)
    End Sub

End Class
