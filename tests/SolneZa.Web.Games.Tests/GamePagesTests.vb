Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Objects

Imports Web.GameHosting

''' <summary>The games pages saving to the panel's database (Emulator.sql on deploy/db.sh's MariaDB).</summary>
Public Class GamePagesTests
    Implements IDisposable

    Public Sub New()
        If Not TestDatabase.MariaDbInstalled Then Return
        UseApplicationDatabase("solneza_games_tests")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.Web.HttpContext.Current = Nothing
    End Sub

    ''' <summary>Creates a game through the details page (no game id in the query string) and returns it.</summary>
    Private Shared Function CreateGame(name As String) As Game
        Request("")
        Dim page = WithControls(New GameDetails())
        SetText(page, "TextBoxName", name)
        SetText(page, "TextBoxShortName", "GT")
        Field(Of DropDownList)(page, "DropDownOperatingSystem").Items.Add(New ListItem("Linux", CStr(CInt(SolneZa.SDK.Objects.OperatingSystem.Linux))))
        Field(Of DropDownList)(page, "DropDownListQueryProtocol").Items.Add(New ListItem("Source", "Source"))
        SetText(page, "TextBoxRelativeExecutable", "srcds_run")
        Field(Of SolneZa.SDK.Web.UI.NumericTextBox)(page, "NumericTextBoxGamePort").Value = 27015
        Field(Of SolneZa.SDK.Web.UI.NumericTextBox)(page, "NumericTextBoxQueryPort").Value = 27016
        SetText(page, "TextBoxDefaultCmdLine", "-game cstrike +maxplayers ![Slots]")
        Return CType(Run(page, "SaveGame"), Game)
    End Function

    <MariaDbFact>
    Public Sub GameDetails_CreatesAndEditsAGameThatTheGamesListShows()
        Dim created = CreateGame("Details Test")
        Dim stored As New Game(created.GameId)
        Assert.Equal({"Details Test", "Source", "srcds_run", "-game cstrike +maxplayers ![Slots]"},
                     {stored.Name, stored.QueryProtocol, stored.Paths.RelativeExecutable, stored.CommandLines.DefaultCmdLine})
        Assert.Equal({27015, 27016}, {stored.Ports.GamePort, stored.Ports.QueryPort})
        Assert.Contains(Game.GetGames("Details Test").Cast(Of Game)(), Function(g) g.GameId = created.GameId)

        ' Opened again by its id, the page shows the game; a changed port is saved to the same game.
        Request("gameid=" & created.GameId)
        Dim page = WithControls(New GameDetails())
        Field(Of DropDownList)(page, "DropDownOperatingSystem").Items.Add(New ListItem("Linux", CStr(CInt(SolneZa.SDK.Objects.OperatingSystem.Linux))))
        Dim toolBar = LoadWithToolBar(page)
        Assert.Equal("srcds_run", Field(Of TextBox)(page, "TextBoxRelativeExecutable").Text)
        Field(Of SolneZa.SDK.Web.UI.NumericTextBox)(page, "NumericTextBoxGamePort").Value = 28015
        Click(toolBar, "save")
        Assert.Equal(28015, New Game(created.GameId).Ports.GamePort)
        Assert.Equal(1, Game.GetGames("Details Test").Count)
    End Sub

    ''' <summary>
    ''' A game variable and a config file that uses it, added through their pages; writing the file
    ''' replaces the variable by the service's value, or by the variable's default without one.
    ''' </summary>
    <MariaDbFact>
    Public Sub CustomVariableAndConfigFile_TemplateGetsTheVariablesValue()
        Dim game = CreateGame("Variables Test")
        Request("GameId=" & game.GameId)
        Dim variablePage = WithControls(New GameCustomVariableDetails())
        SetText(variablePage, "TextBoxVariableName", "HostName")
        SetText(variablePage, "TextBoxDefaultValue", "My Server")
        Field(Of CheckBox)(variablePage, "CheckBoxUserAccess").Checked = True
        Dim variable = CType(Run(variablePage, "SaveVariable"), CustomVariable)
        Assert.True(SolneZa.GameHosting.SDK.Objects.Extensions.CustomVariable.GetVariableConfig(variable).UserAccess)

        Request("gameID=" & game.GameId)
        Dim filePage = WithControls(New GameConfigFileDetails())
        SetText(filePage, "TextBoxRelativePath", "cstrike/server.cfg")
        Field(Of TextBox)(filePage, "CodeEditor1").Text = "hostname ""![HostName]"""
        Run(filePage, "SaveConfigFile")

        Dim stored As New Game(game.GameId)
        Dim file As GameConfigFile = stored.ConfigFiles.Cast(Of GameConfigFile)().Single()
        file.OperatingSystem = stored.OperatingSystem
        Assert.Equal("cstrike/server.cfg", file.RelativePath)
        For Each serviceValue In {Nothing, "Clan War"}
            Dim values As New SolneZa.SDK.Database.XmlField()
            If serviceValue IsNot Nothing Then values.SetValue("HostName", serviceValue, GetType(String))
            Dim parser As New SolneZa.SDK.Scripting.InputParser(file.Template)
            stored.ReplaceCustomVariables(stored.CustomVariables, values, parser)
            Assert.Equal($"hostname ""{If(serviceValue, "My Server")}""", parser.GetOutput())
        Next
    End Sub

    <MariaDbFact>
    Public Sub ModMapAndUpdate_AreAddedToTheGame()
        Dim game = CreateGame("Maps Test")
        Request("GameId=" & game.GameId)
        Dim modPage = WithControls(New GameModDetails())
        SetText(modPage, "TextBoxModName", "Counter-Strike Source")
        SetText(modPage, "TextBoxLinFile", "css.tar.gz")
        Field(Of RadioButton)(modPage, "RadioButtonDefaultValues").Checked = True
        Run(modPage, "SaveMod")

        Request("cgid=" & game.GameId)
        Dim mapPage = WithControls(New GameMapDetails())
        Field(Of DropDownList)(mapPage, "DropDownListType").Items.Add(New ListItem("CompressedMapFiles", "1"))
        SetText(mapPage, "TextBoxMapPackName", "Classic maps")
        SetText(mapPage, "TextBoxCompressedFile", "maps.zip")
        Run(mapPage, "SaveMapPack")

        Request("GameId=" & game.GameId)
        Dim updatePage = WithControls(New GameUpdateDetails())
        SetText(updatePage, "TextBoxUpdateName", "Metamod")
        SetText(updatePage, "TextBoxLinFile", "metamod.tar.gz")
        Run(updatePage, "SaveUpdate")

        Dim stored As New Game(game.GameId)
        Dim gameMod = stored.Mods.Cast(Of GameMod)().Single()
        Assert.Equal({"Counter-Strike Source", "css.tar.gz"}, {gameMod.Name, gameMod.LinuxFileName})
        Assert.Equal(InstallType.DefaultValues, gameMod.InstallType)
        Assert.Equal({"Classic maps"}, stored.MapPacks.Cast(Of GameMapPack)().Select(Function(m) m.Name))
        Assert.Equal({"metamod.tar.gz"}, stored.Updates.Cast(Of GameUpdate)().Select(Function(u) u.LinuxFileName))
    End Sub

    <MariaDbFact>
    Public Sub Script_IsAddedToTheGame()
        Dim game = CreateGame("Scripts Test")
        Request("gameId=" & game.GameId, "Gamescript.aspx")
        Dim page = WithControls(New GameScriptDetails())
        Field(Of DropDownList)(page, "DropDownOperatingSystem").Items.Add(New ListItem("Linux", CStr(CInt(SolneZa.SDK.Objects.OperatingSystem.Linux))))
        Field(Of DropDownList)(page, "DropDownListServiceEvent").Items.Add(New ListItem("None", "0"))
        SetText(page, "TextBoxDescription", "Clear logs")
        Field(Of TextBox)(page, "CodeEditor1").Text = "rm -f logs/*.log"
        Run(page, "SaveScript")

        Dim script = New Game(game.GameId).Scripts.Cast(Of GameScript)().Single()
        Assert.Equal({"Clear logs", "rm -f logs/*.log"}, {script.Description, script.ScriptContents})
    End Sub

    ''' <summary>
    ''' The permissions tab saves each feature row under its PermissionKey; a user is denied the
    ''' feature whose user box is left clear and granted the one that is ticked.
    ''' </summary>
    <MariaDbFact>
    Public Sub Permissions_DenyTheUserAFeatureWhoseBoxIsClear()
        Dim game = CreateGame("Permissions Test")
        Dim page = WithControls(New GamePermissions())
        Dim table = Field(Of HtmlTable)(page, "PermissionsTable")
        For Each feature In {"ConfigFiles", "CmdLineChanger"}
            Dim row As New HtmlTableRow()
            row.Attributes("PermissionKey") = feature
            Dim cell As New HtmlTableCell()
            cell.Controls.Add(New CheckBox() With {.ID = "CheckBox" & feature & "UserAccess", .Checked = feature = "ConfigFiles"})
            cell.Controls.Add(New CheckBox() With {.ID = "CheckBox" & feature & "ResellerOverrides", .Checked = True})
            row.Cells.Add(cell)
            table.Rows.Add(row)
        Next
        page.SavePermissions(game.GameId)

        ' A user of the seed's Users role (2), as the services pages judge a signed-in user.
        System.Web.HttpContext.Current = Nothing
        Dim user As New User() With {.RoleId = 2}
        Assert.True(New GamePermission(game.GameId, "ConfigFiles").UserHasPermission(user))
        Assert.False(New GamePermission(game.GameId, "CmdLineChanger").UserHasPermission(user))
        Assert.True(New GamePermission(game.GameId, "CmdLineChanger").ResellerOverride)
    End Sub

    ''' <summary>
    ''' A game definition exported from one game is imported as a new game; a file that is no game
    ''' definition is reported in the dialog's message and adds no game.
    ''' </summary>
    <MariaDbFact>
    Public Sub ImportDialog_ImportsAGameAndReportsAMalformedFile()
        Dim gameId = CreateGame("Import Test").GameId
        ' Export reads the game's scripts; off the scripts pages that takes a query written for
        ' another engine ([event], avail_game), so the export runs as the scripts page would.
        Request("", "Gamescript.aspx")
        Dim exported = New Game(gameId).Export()
        System.Web.HttpContext.Current = Nothing
        Dim dialog = WithControls(New GameImportDialog())
        Request("")
        ToRequest(dialog)
        Run(dialog, "Page_Init", dialog, EventArgs.Empty)
        Dim imported As New Game(CInt(Run(dialog, "ImportGame", exported)))
        Assert.NotEqual(gameId, imported.GameId)
        Assert.Equal({"Import Test", "srcds_run"}, {imported.Name, imported.Paths.RelativeExecutable})

        Dim games = Game.GetGames().Count
        Dim message = Field(Of SolneZa.SDK.Web.UI.Message)(dialog, "Message1")
        Assert.Equal(-1, CInt(Run(dialog, "ImportGame", "<GameSettings><Name>broken")))
        Assert.Equal(games, Game.GetGames().Count)
        Assert.True(message.MessageCount > 0)
    End Sub

End Class
