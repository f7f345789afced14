Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web.UI

''' <summary>
''' The settings controls of the servers area (remote database connection, security settings, the
''' run-script step, the SFTP tab built from its markup, the FTP tab's passive port check) through
''' their code-behind classes against the seeded database; their pages' request path stops at the
''' login (README).
''' </summary>
Public Class SettingsControlTests

    Private Const Database As String = "solneza_web_servers_tests"

    <MariaDbFact>
    Public Sub RemoteDbConnection_StoresTheConnectionUnderTheNamesTheMonitorReads()
        TestDatabase.UseApplicationDatabase(Database)
        Dim page = ControlHarness.Build(Of Global.Web.Base.RemoteDbConnection1)()
        ControlHarness.Control(Of CheckBox)(page, "CheckBoxEnable").Checked = True
        ControlHarness.Control(Of TextBox)(page, "TextBoxServer").Text = "db.local"
        ControlHarness.Control(Of TextBox)(page, "TextBoxPassword").Text = "secret"
        ControlHarness.Invoke(page, "SaveSettings")

        ' 221 Monitor reads these under LocalStrings.GetString(n), which the stand-in turns into "n".
        Assert.True(CBool(SolneZa.SDK.Utility.GetDatabaseValue("DbRemoteEnabled")))
        Assert.Equal("db.local", SolneZa.SDK.Utility.GetDatabaseValue("159429582"))
        Assert.Equal("secret", SolneZa.SDK.Security.Encryption.DecryptString128Bit(SolneZa.SDK.Utility.GetDatabaseValue("159429504")))

        ' Shown again with the password box empty; saving it keeps the stored password.
        Dim again = ControlHarness.Build(Of Global.Web.Base.RemoteDbConnection1)()
        ControlHarness.Invoke(again, "LoadSettings")
        Assert.Equal("db.local", ControlHarness.Control(Of TextBox)(again, "TextBoxServer").Text)
        ControlHarness.Invoke(again, "SaveSettings")
        Assert.Equal("secret", SolneZa.SDK.Security.Encryption.DecryptString128Bit(SolneZa.SDK.Utility.GetDatabaseValue("159429504")))
    End Sub

    <MariaDbFact>
    Public Sub SecuritySettings_SavesThePasswordRulesTheSdkChecks()
        TestDatabase.UseApplicationDatabase(Database)
        Dim page = ControlHarness.Build(Of Global.Web.Base.SecuritySettings1)()
        ControlHarness.Invoke(page, "LoadSettings")
        ControlHarness.Control(Of NumericTextBox)(page, "NumericTextBoxMinPasswordLength").Value = 8
        ControlHarness.Control(Of CheckBox)(page, "CheckBoxEnforcePasswordRulesUsers").Checked = True
        ControlHarness.Control(Of RadioButton)(page, "RadioButtonEnableReCaptcha").Checked = True
        ControlHarness.Control(Of TextBox)(page, "TextBoxMaintenanceMessage").Text = "Back soon"
        ControlHarness.Invoke(page, "SaveSettings")

        Dim config As New SolneZa.SDK.Security.SecurityConfig()
        Assert.Equal(8, config.MinPasswordLength)
        Assert.Equal(SolneZa.SDK.Security.CaptchaType.ReCaptcha, config.Captcha)
        Assert.Equal("Back soon", SolneZa.SDK.Utility.MaintenanceMessage)
        Assert.False(SolneZa.SDK.Utility.IsWebMaintenanceMode)
        Assert.False(config.CheckPasswordRules(0, UserType.User, "short").PassedLength)
        Assert.True(config.CheckPasswordRules(0, UserType.User, "long enough").PassedLength)
    End Sub

    <MariaDbFact>
    Public Sub ProcessScript_TheChosenScriptRunsAsTheTaskSchedulersStep()
        TestDatabase.UseApplicationDatabase(Database)
        Dim output = Path.Combine(Path.GetTempPath(), $"solneza-script-{Guid.NewGuid():N}.txt")
        Dim db = DatabaseManager.CreateDatabaseManager(False)
        Try
            db.ExecuteNonQuery("DELETE FROM tblAutomatedScripts")
            db.ExecuteNonQuery($"INSERT INTO tblAutomatedScripts (ScriptId, Name, Language, Script, IgnoreError) VALUES (7, 'Write id', 'ipy', 'with open(r""{output}"", ""w"") as f: f.write(str(ScriptId))', 0)")
        Finally
            db.Disconnect()
        End Try

        Dim config = ControlHarness.Build(Of Global.ProcessScript)()
        Dim scripts = ControlHarness.Control(Of DropDownList)(config, "DropDownListScript")
        scripts.DataTextField = "Name" ' as the compiled class sets them
        scripts.DataValueField = "ScriptId"
        ControlHarness.Invoke(config, "FillScripts")
        Assert.Equal("Write id", scripts.Items(0).Text)
        scripts.SelectedValue = "7"

        Dim process As New SolneZa.TaskScheduler.Automation.AutomationProcesses()
        process.Start(New SolneZa.TaskScheduler.ModuleApi.StepArguments With {.Command = "RunScript", .Arguments = config.GetArguments()})
        Try
            Assert.Null(process.Exception)
            Assert.Equal("7", File.ReadAllText(output))
        Finally
            File.Delete(output)
        End Try
    End Sub

    <MariaDbFact>
    Public Sub ServerDetailsSftp_TabBuiltFromItsMarkupSavesTheSftpSettings()
        TestDatabase.UseApplicationDatabase(Database)
        Dim tab As New ASP.interface_solnezaftp_usercontrols_serverdetailssftp_ascx()
        tab.InitializeAsUserControl(New System.Web.UI.Page())
        CType(tab.FindControl("NumericTextBoxFtpServerPort"), NumericTextBox).Value = 8823
        CType(tab.FindControl("CheckBoxEnableIpV6"), CheckBox).Checked = False
        Dim args As New DynamicControlCallbackArgs("Save", New Server(1))
        tab.ParentCallback(Nothing, args)
        Assert.Equal(SolneZa.SDK.Integration.ReturnStatus.Ok, args.ReturnStatus)

        Dim settings = New Server(1).GetModuleSettings("Ftp")
        Assert.Equal(8823, CInt(settings.GetValue("TcpPort", 0)))
        Assert.False(CBool(settings.GetValue("UseIPv6", True)))
        Assert.False(CBool(settings.GetValue("Disable", True)))
    End Sub

    <Fact>
    Public Sub ServerDetails_ComparesThePassivePortsAsNumbers()
        Dim tab As New ASP.interface_solnezaftp_usercontrols_serverdetails_ascx()
        tab.InitializeAsUserControl(New System.Web.UI.Page())
        Dim validator = CType(tab.FindControl("CompareValidatorPassivePorts"), CompareValidator)
        CType(tab.FindControl("NumericTextBoxPassivePortStart"), NumericTextBox).Value = 9000
        CType(tab.FindControl("NumericTextBoxPassivePortEnd"), NumericTextBox).Value = 10000
        validator.Validate()
        Assert.True(validator.IsValid)

        CType(tab.FindControl("NumericTextBoxPassivePortStart"), NumericTextBox).Value = 10000
        CType(tab.FindControl("NumericTextBoxPassivePortEnd"), NumericTextBox).Value = 9000
        validator.Validate()
        Assert.False(validator.IsValid)
    End Sub

End Class
