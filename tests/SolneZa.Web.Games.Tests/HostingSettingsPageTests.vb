Imports System.Web.UI.WebControls
Imports SolneZa.GameHosting.SDK.Objects.Extensions
Imports SolneZa.SDK.Objects


Imports Web.GameHosting

''' <summary>A server's game-hosting tab (VirtualServerDetails) saving to the panel's database.</summary>
Public Class HostingSettingsPageTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        System.Web.HttpContext.Current = Nothing
    End Sub

    ''' <summary>The games picked are the ones the automation may put on the server; none picked is all of them.</summary>
    <MariaDbFact>
    Public Sub VirtualServer_SavesTheGamesTheAutomationMayPutOnIt()
        UseApplicationDatabase("solneza_games_tests")
        Request("")
        Dim page = WithControls(New VirtualServerDetails())
        Dim games = Field(Of ListBox)(page, "ListBoxAllowedGames")
        games.Items.Add(New ListItem("Game 7", "7") With {.Selected = True})
        games.Items.Add(New ListItem("Game 8", "8"))
        For Each selected In {True, False}
            games.Items(0).Selected = selected
            Dim args As New SolneZa.SDK.Web.UI.DynamicControlCallbackArgs("Save", New Server(1))
            page.ParentCallback(Nothing, args)
            Assert.Equal(SolneZa.SDK.Integration.ReturnStatus.Ok, args.ReturnStatus)
            Assert.Equal(If(selected, {"7"}, {"*"}), CType(New Server(1).GetGameHostingModuleSettings().GetValue("GameHostingModule_SupportedGames"), String()))
        Next
    End Sub

End Class
