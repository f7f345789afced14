Imports System.Web.UI.WebControls
Imports SolneZa.GameHosting.SDK.Objects

Imports Web.GameHosting

''' <summary>The game editor's sections, each saved through its own object on the game.</summary>
Partial Public Class GamePagesTests

    ''' <summary>Opens the game in the editor (EditGame.aspx?gameid=) and returns its tool bar.</summary>
    Private Shared Function OpenGame(gameId As Integer, ByRef page As GameDetails) As Telerik.Web.UI.RadToolBar
        Request("gameid=" & gameId)
        page = WithControls(New GameDetails())
        Field(Of DropDownList)(page, "DropDownOperatingSystem").Items.Add(New ListItem("Linux", CStr(CInt(SolneZa.SDK.Objects.OperatingSystem.Linux))))
        Return LoadWithToolBar(page)
    End Function

    <MariaDbFact>
    Public Sub GameDetails_SavesTheSteamConsoleFastDownloadAndCustomPortSectionsAndShowsThemAgain()
        Dim created = CreateGame("Sections Test")
        Dim page As GameDetails = Nothing
        Dim toolBar = OpenGame(created.GameId, page)
        Field(Of RadioButton)(page, "RadioButtonSteamUpdateSteamCmd").Checked = True
        Field(Of SolneZa.SDK.Web.UI.NumericTextBox)(page, "NumericTextBoxSteamStoreId").Value = 240
        SetText(page, "TextBoxSteamGameType", "cstrike")
        Field(Of CheckBox)(page, "CheckBoxWorkshopEnable").Checked = True
        Field(Of CheckBox)(page, "CheckBoxControlConsoleInput").Checked = True
        SetText(page, "TextBoxStopCommands", "quit")
        Field(Of RadioButton)(page, "RadioButtonConsoleInputConsole").Checked = True
        Field(Of RadioButton)(page, "RadioButtonConsoleOutputWrapper").Checked = True
        SetText(page, "TextBoxOutputFilters", "rcon_password, sv_password")
        Field(Of CheckBox)(page, "CheckBoxEnableFastDownload").Checked = True
        SetText(page, "TextBoxFastDownloadFiles", "maps/*.bsp")
        Field(Of SolneZa.SDK.Web.UI.NumericTextBox)(page, "NumericTextBoxCustomPort1").Value = 27020
        Field(Of SolneZa.SDK.Web.UI.NumericTextBox)(page, "NumericTextBoxCustomPort50").Value = 27070
        SetText(page, "TextBoxCustomPort10Expression", "![GamePort]+10")
        Click(toolBar, "save")

        Dim stored As New Game(created.GameId)
        Assert.Equal({True, True, True, True}, {stored.Steam.EnableSteamCmd, stored.Steam.WorkshopEnabled, stored.TextConsole.ManagedInput, stored.FastDownload.EnableFastDownload})
        Assert.Equal({240, 27020, 27070}, {stored.Steam.SteamStoreGameId, stored.Ports.CustomPort1, stored.Ports.CustomPort50})
        Assert.Equal({"cstrike", "quit", "maps/*.bsp", "![GamePort]+10"}, {stored.Steam.SteamGameType, stored.TextConsole.StopCommands, stored.FastDownload.Files, stored.Ports.CustomPort10Expression})
        Assert.Equal(WebConsoleInputSource.ConsoleCommands, stored.WebConsole.InputSource)
        Assert.Equal(WebConsoleOutputSource.Wrapper, stored.WebConsole.OutputSource)
        Assert.Equal({"rcon_password", "sv_password"}, stored.WebConsole.OutputFilters)

        ' Opened again, the editor shows each section as it was saved.
        OpenGame(created.GameId, page)
        Dim shown = page
        Assert.Equal({True, False, True, True, True}, {Field(Of RadioButton)(page, "RadioButtonSteamUpdateSteamCmd").Checked, Field(Of RadioButton)(page, "RadioButtonSteamUpdateDisabled").Checked,
                     Field(Of RadioButton)(page, "RadioButtonConsoleInputConsole").Checked, Field(Of RadioButton)(page, "RadioButtonConsoleOutputWrapper").Checked, Field(Of CheckBox)(page, "CheckBoxEnableFastDownload").Checked})
        Assert.Equal({240.0, 27070.0}, {Field(Of SolneZa.SDK.Web.UI.NumericTextBox)(page, "NumericTextBoxSteamStoreId").Value.Value, Field(Of SolneZa.SDK.Web.UI.NumericTextBox)(page, "NumericTextBoxCustomPort50").Value.Value})
        Assert.Equal({"cstrike", "quit", "rcon_password,sv_password", "maps/*.bsp", "![GamePort]+10"},
                     {"TextBoxSteamGameType", "TextBoxStopCommands", "TextBoxOutputFilters", "TextBoxFastDownloadFiles", "TextBoxCustomPort10Expression"}.Select(Function(name) Field(Of TextBox)(shown, name).Text))
    End Sub

    ''' <summary>A section's template drop-down: the game reads that section from the template game from then on.</summary>
    <MariaDbFact>
    Public Sub GameDetails_ReadsASectionFromTheTemplateGameItsDropDownNames()
        Dim template = CreateGame("Steam Template")
        template.IsTemplate = True
        template.Save()
        template.Steam.SteamStoreGameId = 90
        template.Steam.Save()
        Dim created = CreateGame("Templated Test")
        Dim page As GameDetails = Nothing
        Dim toolBar = OpenGame(created.GameId, page)
        Field(Of DropDownList)(page, "DropDownListSteamTemplate").SelectedValue = CStr(template.GameId)
        Click(toolBar, "save")

        Dim stored As New Game(created.GameId)
        Assert.Equal({template.GameId, 0, 90}, {stored.SteamTemplate, stored.PortsTemplate, stored.Steam.SteamStoreGameId})
        OpenGame(created.GameId, page)
        Assert.Equal(CStr(template.GameId), Field(Of DropDownList)(page, "DropDownListSteamTemplate").SelectedValue)
    End Sub

End Class
