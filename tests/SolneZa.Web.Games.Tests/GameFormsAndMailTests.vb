Imports System.Web.UI.WebControls
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Objects

Imports Web.GameHosting

''' <summary>The config file's form builder and the game's mail templates, as their compiled controls build them.</summary>
Partial Public Class GamePagesTests

    ''' <summary>A page for the compiled control, made outside the request (as WithControls does) and handed the request.</summary>
    Private Shared Function Build(Of T As System.Web.UI.UserControl)(control As T) As T
        Dim context = System.Web.HttpContext.Current
        System.Web.HttpContext.Current = Nothing
        Dim page As New SolneZa.SDK.Web.UI.Page()
        System.Web.HttpContext.Current = context
        ToRequest(page)
        context.Handler = page
        ' Mono's CurrentHandler (where the SDK's messages find the page) is the handler the runtime pushes.
        Dim push = GetType(System.Web.HttpContext).GetMethod("PushHandler", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If push IsNot Nothing Then push.Invoke(context, New Object() {page})
        control.InitializeAsUserControl(page)
        page.Controls.Add(control)
        Return control
    End Function

    ''' <summary>
    ''' The form builder of a config file lists the game's variables; an item bound to one is saved
    ''' in the config file's form, which the preview shows.
    ''' </summary>
    <MariaDbFact>
    Public Sub ConfigFileFormBuilder_BindsItemsToTheGamesVariables()
        Dim game = CreateGame("Form Builder Test")
        Request("GameId=" & game.GameId)
        Dim variablePage = WithControls(New GameCustomVariableDetails())
        SetText(variablePage, "TextBoxVariableName", "HostName")
        Dim variable = CType(Run(variablePage, "SaveVariable"), CustomVariable)
        Request("gameID=" & game.GameId)
        Dim filePage = WithControls(New GameConfigFileDetails())
        SetText(filePage, "TextBoxRelativePath", "server.cfg")
        Dim file = CType(Run(filePage, "SaveConfigFile"), GameConfigFile)

        Request($"gameID={game.GameId}&fileID={file.FileId}")
        Dim host = Build(New ASP.interface_gamehosting_usercontrols_gameconfigfileformbuilder_ascx())
        Run(host, "Page_Load", host, EventArgs.Empty)
        Dim builder = Field(Of Global.Web.Base.FormBuilder)(host, "FormBuilder1")
        Run(builder, "Page_Load", builder, EventArgs.Empty)
        Dim value = String.Join("|", GetType(Game).ToString(), game.GameId, variable.VariableId)
        Assert.NotNull(Field(Of DropDownList)(builder, "DropDownListVariable").Items.FindByValue(value))
        Field(Of DropDownList)(builder, "DropDownListVariable").SelectedValue = value
        Field(Of TextBox)(builder, "TextBoxLabel").Text = "Host name"
        Click(Field(Of Global.Web.Base.TabToolBar)(builder, "TabToolBar1").ToolBar, "save")

        Dim item = DynamicFormItem.GetDynamicFormItems(GetType(GameConfigFile).ToString(), $"{game.GameId}_{file.FileId}", file.FileId).Cast(Of DynamicFormItem)().Single()
        Assert.Equal({GetType(Game).ToString(), CStr(game.GameId), "Host name"}, {item.VariableSource, item.VariableSourceId, item.Label})
        Run(host, "ShowPreview", file)
        Assert.Equal(1, Field(Of System.Web.UI.WebControls.PlaceHolder)(Field(Of Global.Web.Base.FormViewer)(host, "FormViewer1"), "PlaceHolderFormContents").Controls.Count)
    End Sub

    ''' <summary>
    ''' Ticking the custom install template saves the game's own user and admin templates (copies of
    ''' the default install template, with its module's variable sources) and names them in the game's
    ''' mail templates; reinstall stays unset.
    ''' </summary>
    <MariaDbFact>
    Public Sub MailTemplates_GameGetsItsOwnInstallTemplates()
        Dim game = CreateGame("Mail Test")
        ' The default install template (event 1) that a game's template copies; the seed holds none.
        Dim moduleId = "6b1c2d3e-0000-4000-8000-000000000015"
        SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().ExecuteNonQuery($"INSERT IGNORE INTO System_Modules (ModuleId, ModuleTypeId, ModuleName, DefaultVariableSources) VALUES ('{moduleId}', 1, 'Game Hosting', 'Game,Service')")
        Dim install As New CustomMailTemplate() With {.ModuleId = moduleId, .TemplateId = 1, .UserId = 1, .TypeId = 1, .Name = "Install", .IsCustom = False, .Enabled = True,
            .Template = New SolneZa.SDK.Mail.MailTemplate("Installed", String.Empty, String.Empty)}
        If Not New CustomMailTemplate() With {.ModuleId = moduleId, .TemplateId = 1, .UserId = 1}.Find() Then install.Save()

        Request("GameId=" & game.GameId)
        Dim page = Build(New ASP.interface_gamehosting_usercontrols_gamemailtemplates_ascx())
        Field(Of CheckBox)(page, "CheckBoxEnableCustomInstallTemplate").Checked = True
        Field(Of TextBox)(Field(Of Global.Web.Base.MailTemplate)(page, "MailTemplateUserInstall"), "TextBoxSubject").Text = "Your server is ready"
        Run(page, "SaveTemplates")

        Dim keys = New Game(game.GameId).MailTemplates
        Assert.Equal({String.Empty, String.Empty}, {keys.ReinstallUserTemplateId, keys.ReinstallAdminTemplateId})
        Dim templates = CustomMailTemplate.GetCustomMailTemplates(1)
        Dim userTemplate = CType(templates.FindByUniqueKey(keys.InstallUserTemplateId), CustomMailTemplate)
        Assert.Equal({"Your server is ready", "1"}, {userTemplate.Template.Subject, CStr(userTemplate.BaseTemplateId)})
        Assert.NotNull(templates.FindByUniqueKey(keys.InstallAdminTemplateId))
        ' The default template names no variable sources of its own, so the copies take its module's.
        Assert.Equal({"Game", "Service"}, userTemplate.DefaultVariableSources)
    End Sub

End Class
