
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web.UI

''' <summary>
''' The server pages' jobs through their code-behind classes (Web.Base.ServerDetails,
''' Web.SolneZaFtp.ServerDetails) against the seeded server 1 of Emulator.sql. The pages' own
''' request path stops at the login (README), so the tests call the page logic the tool bar runs.
''' </summary>
Public Class ServerPageTests

    Private Const Database As String = "solneza_web_servers_tests"

    <MariaDbFact>
    Public Sub ServerDetails_ShowsAndSavesThisServer()
        TestDatabase.UseApplicationDatabase(Database)
        Dim page = ControlHarness.Build(Of Global.Web.Base.ServerDetails)()
        page.SelectedServer = New Server(1)
        ControlHarness.Invoke(page, "FillLists")
        ControlHarness.Invoke(page, "LoadServer", page.SelectedServer)
        Dim name = ControlHarness.Control(Of TextBox)(page, "TextBoxServerName")
        Dim port = ControlHarness.Control(Of NumericTextBox)(page, "NumericTextBoxStandardPort")
        Assert.Equal("localhost", name.Text)
        Assert.Equal(8880.0, port.Value)
        Assert.Equal(CStr(CInt(SolneZa.SDK.Objects.OperatingSystem.Linux)), ControlHarness.Control(Of DropDownList)(page, "DropDownListOperatingSystem").SelectedValue)

        name.Text = "edited"
        port.Value = 8890
        ControlHarness.Control(Of TextBox)(page, "TextBoxCustomField3").Text = "rack 3"
        ControlHarness.Control(Of TextBox)(page, "TextBoxWebProxyIp").Text = "10.0.0.5"
        ControlHarness.Control(Of NumericTextBox)(page, "NumericTextBoxVirtualServerCheckInterval").Value = 30
        Assert.True(CBool(ControlHarness.Invoke(page, "SaveServer")))
        Assert.Equal("10.0.0.5", SolneZa.SDK.Utility.GetDatabaseValue("WebProxyIpList"))

        Dim saved As New Server(1)
        Assert.Equal("edited", saved.Name)
        Assert.Equal(8890, saved.StandardPort)
        Assert.Equal("rack 3", saved.CustomField3)
        Assert.Equal(30000, saved.VirtualServerMonitoringOptions.CheckInterval)
        Assert.True(saved.IsMaster)
    End Sub

    <MariaDbFact>
    Public Sub ServerDetails_DeletesASecondServer_NewRealServersWaitForTheLicence_VirtualOnesAreAdded()
        TestDatabase.UseApplicationDatabase(Database)
        Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager(False)
        Try
            db.ExecuteNonQuery("INSERT INTO TCAServer (ServerId, OwnerId, RealServerId, DatacenterId, CustomFields, IsMaster, OperatingSystem, IP, Name, Enabled, MonitorLogin, MonitorPassword) " &
                               "VALUES (2, 0, 0, 1, '', 0, 4, '127.0.0.2', 'second', 0, 'x', 'y')")
        Finally
            db.Disconnect()
        End Try

        Dim page = ControlHarness.Build(Of Global.Web.Base.ServerDetails)()
        page.SelectedServer = New Server(2)
        Assert.True(CBool(ControlHarness.Invoke(page, "DeleteServer")))
        Assert.DoesNotContain(Server.GetServers().Cast(Of Server)(), Function(s) s.ServerId = 2)

        ' A new real server is checked against the master's licence (Server.PreSave), which no
        ' monitor answers here: the page reports the refusal and stores nothing.
        Dim newPage = ControlHarness.Build(Of Global.Web.Base.ServerDetails)()
        newPage.SelectedServer = New Server()
        ControlHarness.Invoke(newPage, "FillLists")
        ControlHarness.Control(Of TextBox)(newPage, "TextBoxServerName").Text = "third"
        ControlHarness.Control(Of CheckBox)(newPage, "CheckBoxEnabled").Checked = True
        Assert.False(CBool(ControlHarness.Invoke(newPage, "SaveServer")))
        Assert.Equal(1, Server.GetServers(True, Nothing).Count)

        ' A virtual server on this one is not counted against the licence.
        Dim virtualServers = ControlHarness.Build(Of Global.Web.Base.VirtualServers)()
        Dim added = CType(ControlHarness.Invoke(virtualServers, "CreateVirtualServer", 1), Server)
        Dim stored As New Server(added.ServerId)
        Assert.True(stored.IsVirtual)
        Assert.Equal(1, stored.DatacenterId)
        Assert.Contains(Server.GetEnabledVirtualServers(1).Cast(Of Server)(), Function(s) s.ServerId = added.ServerId)
    End Sub

    <MariaDbFact>
    Public Sub FtpServerDetails_SavesTheSettingsTheFtpServerStartsWith()
        TestDatabase.UseApplicationDatabase(Database)
        Dim page = ControlHarness.Build(Of Global.Web.SolneZaFtp.ServerDetails)()
        Dim listing = ControlHarness.Control(Of DropDownList)(page, "DropDownListDirectoryListingStyle")
        listing.Items.Add(New System.Web.UI.WebControls.ListItem("Ms-DOS/Windows", "0"))
        listing.Items.Add(New System.Web.UI.WebControls.ListItem("UNIX", "1"))
        ControlHarness.Invoke(page, "LoadSettings", New Server(1))
        Assert.Equal(8821, CInt(ControlHarness.Control(Of NumericTextBox)(page, "NumericTextBoxFtpServerPort").Value))
        Assert.Equal("1", listing.SelectedValue)

        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        ControlHarness.Control(Of TextBox)(page, "TextBoxWelcomeMessage").Text = "Panel files"
        ControlHarness.Control(Of TextBox)(page, "TextBoxFtpServerIp").Text = "127.0.0.1"
        ControlHarness.Control(Of NumericTextBox)(page, "NumericTextBoxFtpServerPort").Value = port
        ControlHarness.Control(Of CheckBox)(page, "CheckBoxSeparateProcess").Checked = True
        Dim args As New DynamicControlCallbackArgs("Save", New Server(1))
        page.ParentCallback(Nothing, args)
        Assert.Equal(SolneZa.SDK.Integration.ReturnStatus.Ok, args.ReturnStatus)
        Assert.Contains(ServerEnabledComponent.GetServerComponents(1).Cast(Of ServerEnabledComponent)(),
                        Function(c) c.ComponentClass.StartsWith("SolneZa.FtpServer.") AndAlso c.SeparateProcess)

        ' 213's ServiceV2 started with the settings as the monitor hands them on
        ' (ServerEnabledComponent.LoadMonitorModule) listens where the page said and greets with its message.
        Dim ftp As New SolneZa.FtpServer.ServiceV2()
        SolneZa.SDK.MonitorConfiguration.ThisServerId = 1
        Try
            ftp.Initialize(New SolneZa.SDK.Proxies.MonitorServiceProxy() With {.Name = "FTP"}, New Server(1).GetModuleSettings(ftp.ConfigurationKey))
            ftp.Start()
            Using client As New Net.Sockets.TcpClient("127.0.0.1", port), reader As New StreamReader(client.GetStream())
                Assert.Equal("220 Panel files", reader.ReadLine())
            End Using
        Finally
            ftp.Stop()
            SolneZa.SDK.MonitorConfiguration.ThisServerId = 0
        End Try
    End Sub

    <MariaDbFact>
    Public Sub ServerComponents_DisablesAndEnablesAComponentOfThisServer()
        TestDatabase.UseApplicationDatabase(Database)
        Dim page = ControlHarness.Build(Of Global.Web.Base.ServerComponents1)()
        page.ServerId = 1
        Dim enabled = CType(ControlHarness.Invoke(page, "EnabledComponents"), List(Of String))
        Assert.Equal(5, enabled.Count)
        Dim isFtp = Function(c As ServerEnabledComponent) c.ComponentClass.StartsWith("SolneZa.FtpServer.")

        ControlHarness.Invoke(page, "SaveEnabledComponents", enabled.Where(Function(k) Not k.EndsWith("|4")).ToList())
        Assert.DoesNotContain(ServerEnabledComponent.GetServerComponents(1).Cast(Of ServerEnabledComponent)(), isFtp)

        ControlHarness.Invoke(page, "SaveEnabledComponents", enabled)
        Assert.Contains(ServerEnabledComponent.GetServerComponents(1).Cast(Of ServerEnabledComponent)(), isFtp)
        Assert.Equal(5, ServerEnabledComponent.GetServerComponents(1).Count)
    End Sub

    <MariaDbFact>
    Public Sub FileServerDetails_AddsAFileServerAndDeletesIt()
        TestDatabase.UseApplicationDatabase(Database)
        Dim page = ControlHarness.Build(Of Global.Web.Base.FileServerDetails)()
        page.SelectedFileServer = New FileServer()
        ControlHarness.Control(Of TextBox)(page, "TextBoxName").Text = "files"
        ControlHarness.Control(Of TextBox)(page, "TextBoxFtpIp").Text = "127.0.0.1"
        ControlHarness.Control(Of NumericTextBox)(page, "NumericTextBoxFtpPort").Value = 8821
        ControlHarness.Control(Of TextBox)(page, "TextBoxFtpPassword").Text = "secret"
        Assert.True(CBool(ControlHarness.Invoke(page, "SaveFileServer")))

        Dim saved = Assert.Single(FileServer.GetFileServers().Cast(Of FileServer)())
        Assert.Equal("files", saved.Name)
        Assert.Equal(8821, saved.FtpPort)
        Assert.Equal("secret", saved.FtpPassword)

        Dim details = ControlHarness.Build(Of Global.Web.Base.FileServerDetails)()
        details.SelectedFileServer = New FileServer(saved.FileServerId)
        Assert.True(CBool(ControlHarness.Invoke(details, "DeleteFileServer")))
        Assert.Empty(FileServer.GetFileServers())
    End Sub

End Class
