Imports SolneZa.SDK.Database

''' <summary>
''' The step the game-hosting jobs (214) share, run against the monitor's web services answering on
''' this machine (a copy of deploy/monitor) for server 1. The jobs themselves stop earlier, at the
''' hidden User object each of them loads (its table and columns are hidden strings).
''' </summary>
<Collection("SDK settings")>
Public Class AutomationTests

    Private Const GameId As Integer = 901

    ''' <summary>
    ''' The create, reinstall, move and mod jobs end by configuring the service: its manifest for
    ''' the service manager is written through the monitor's file system service (Monitor/Standard/
    ''' FileSystem.asmx), under the monitor's folder.
    ''' </summary>
    <MariaDbFact>
    Public Sub Configure_WritesTheManifestThroughTheMonitorsFileSystem()
        UseApplicationDatabase("solneza_automation_tests")
        Using site As New ShippedSite("monitor", CStr(SolneZa.SDK.Utility.AppSettings("ConnectionString")))
            ' The monitor's folder: the host's working folder (deploy/bin of the site's copy).
            Dim root = Environment.CurrentDirectory
            SolneZa.SDK.MonitorConfiguration.ThisServerId = 1
            Dim serviceRoot = Path.Combine(root, "users", "svc")
            Dim db = DatabaseManager.CreateDatabaseManager()
            Try
                db.ExecuteNonQuery($"UPDATE TCAServer SET StandardPort = {site.Port}, SecurePort = 0, IP = '127.0.0.1', OperatingSystem = 4 WHERE ServerId = 1")
                db.ExecuteNonQuery($"DELETE FROM GameHosting_Games WHERE GameId = {GameId}")
                db.ExecuteNonQuery($"INSERT INTO GameHosting_Games (GameId, Name, ShortName, OperatingSystem) VALUES ({GameId}, 'Test Game', 'testgame', 4)")
                db.ExecuteNonQuery("DELETE FROM gsp_Services WHERE ServiceId = 4711")
                db.ExecuteNonQuery("INSERT INTO gsp_Services (ServiceId, ServerId, UserId, GameId, IpAddress, GamePort, Slots, Startup, Priority, RootDirectory, WorkingDirectory, Executable) " &
                                   $"VALUES (4711, 1, 1, {GameId}, '127.0.0.1', 27015, 8, 3, 32, '{serviceRoot}', '{serviceRoot}', '{Path.Combine(serviceRoot, "run.sh")}')")
            Finally
                db.Disconnect()
            End Try

            Dim service As New SolneZa.GameHosting.SDK.Objects.Service(4711)
            service.Configure()

            Dim manifest As New XmlField(File.ReadAllText(Path.Combine(root, "Services", "4711", "service.manifest"), Text.Encoding.Unicode))
            Assert.Equal(Path.Combine(serviceRoot, "run.sh"), manifest("Executable"))
            Assert.Equal("127.0.0.1", manifest("IP"))
            Assert.Equal("Test Game", manifest("Description"))
        End Using
    End Sub

    ''' <summary>
    ''' The create, reinstall and mod jobs write the game's config files into the service's folder:
    ''' {DOLLAR_SIGN} in a template becomes "$", and a file chosen as UTF-32 (code page 12000,
    ''' little-endian) is written little-endian, behind its byte order mark.
    ''' </summary>
    <MariaDbFact>
    Public Sub WriteConfigFiles_WritesDollarSignsInTheChosenEncoding()
        UseApplicationDatabase("solneza_automation_tests")
        Dim serviceRoot = Path.Combine(Path.GetTempPath(), "solneza-tests", "svc4712")
        Directory.CreateDirectory(serviceRoot)
        Dim db = DatabaseManager.CreateDatabaseManager()
        Try
            db.ExecuteNonQuery("UPDATE TCAServer SET OperatingSystem = 4 WHERE ServerId = 1")
            db.ExecuteNonQuery("DELETE FROM gsp_Services WHERE ServiceId = 4712")
            db.ExecuteNonQuery("INSERT INTO gsp_Services (ServiceId, ServerId, UserId, GameId, IpAddress, GamePort, Slots, Startup, Priority, RootDirectory, WorkingDirectory, Executable) " &
                               $"VALUES (4712, 1, 1, {GameId}, '127.0.0.1', 27016, 8, 3, 32, '{serviceRoot}', '{serviceRoot}', '{Path.Combine(serviceRoot, "run.sh")}')")
        Finally
            db.Disconnect()
        End Try

        ' The step loads its server (1) as it starts; no job is named, so none runs.
        Dim process As New SolneZa.GameHosting.Automation.AutomationProcesses() With {.ServerId = 1}
        process.Start(New SolneZa.TaskScheduler.ModuleApi.StepArguments())
        Dim configFile As New SolneZa.GameHosting.SDK.Objects.GameConfigFile() With {
            .RelativePath = "server.cfg", .Template = "rcon_password {DOLLAR_SIGN}ecret", .Encoding = 12000}
        process.WriteConfigFiles(New SolneZa.SDK.Objects.ObjectList(configFile), New SolneZa.SDK.Objects.ObjectList(),
                                 New SolneZa.GameHosting.SDK.Objects.Service(4712), 100)

        Dim bytes = File.ReadAllBytes(Path.Combine(serviceRoot, "server.cfg"))
        Assert.Equal(New Byte() {&HFF, &HFE, 0, 0}, bytes.Take(4).ToArray())
        Assert.Equal("rcon_password $ecret", Text.Encoding.UTF32.GetString(bytes, 4, bytes.Length - 4))
    End Sub

    ''' <summary>
    ''' The mod install and uninstall refuse a service that another task is working on, and leave
    ''' that task's mark (custom fields __TCA:PROCESSING and __TCA:TASKID) in place.
    ''' </summary>
    <MariaDbFact>
    Public Sub ModJobs_LeaveTheMarkOfTheTaskWorkingOnTheService()
        UseApplicationDatabase("solneza_automation_tests")
        Dim serviceRoot = Path.Combine(Path.GetTempPath(), "solneza-tests", "svc4713")
        Dim db = DatabaseManager.CreateDatabaseManager()
        Try
            db.ExecuteNonQuery("DELETE FROM gsp_Services WHERE ServiceId = 4713")
            db.ExecuteNonQuery("INSERT INTO gsp_Services (ServiceId, ServerId, UserId, GameId, IpAddress, GamePort, Slots, Startup, Priority, RootDirectory, WorkingDirectory, Executable) " &
                               $"VALUES (4713, 1, 1, {GameId}, '127.0.0.1', 27017, 8, 3, 32, '{serviceRoot}', '{serviceRoot}', '{Path.Combine(serviceRoot, "run.sh")}')")
        Finally
            db.Disconnect()
        End Try
        Dim service As New SolneZa.GameHosting.SDK.Objects.Service(4713)
        service.CustomFields("__TCA:PROCESSING") = True
        service.CustomFields("__TCA:TASKID") = 77
        service.SaveAppDataColumn()

        For Each job As String In {"InstallGameMod", "UnInstallGameMod"}
            Dim process As New SolneZa.GameHosting.Automation.AutomationProcesses() With {.ServerId = 1}
            process.Start(New SolneZa.TaskScheduler.ModuleApi.StepArguments With {.Command = job, .TaskId = 78,
                .Arguments = SolneZa.SDK.Misc.ObjectXml.ObjectToXml(New SolneZa.GameHosting.SDK.Automation.GameHostingModInstallInfo With {.ServiceId = 4713, .ModId = 1})})

            Assert.Contains("is being processed by task 77", process.Exception.Message)
            Assert.True(CBool(New SolneZa.GameHosting.SDK.Objects.Service(4713).CustomFields("__TCA:PROCESSING")), job)
        Next
    End Sub

    ''' <summary>
    ''' The free TeamSpeak assignment writes the free server that the API config allows, in the
    ''' order's datacenter and version, into the task's create step.
    ''' </summary>
    <MariaDbFact>
    Public Sub AssignFreeTeamSpeak_WritesTheFreeServerIntoTheCreateStep()
        UseApplicationDatabase("solneza_automation_tests")
        Dim db = DatabaseManager.CreateDatabaseManager()
        Try
            db.ExecuteNonQuery("DELETE FROM TCA_GH_TeamSpeakServers WHERE TS_Id = 4714")
            db.ExecuteNonQuery("INSERT INTO TCA_GH_TeamSpeakServers (TS_Id, UserId, DatacenterId, Version, Enabled, BaseHostname) VALUES (4714, 0, 1, 3, 1, 'ts.local')")
            db.ExecuteNonQuery("DELETE FROM ApiConfigs WHERE ApiConfigId = 4714")
            db.ExecuteNonQuery("INSERT INTO ApiConfigs (ApiConfigId) VALUES (4714)")
            db.ExecuteNonQuery("DELETE FROM TaskSchedulerSteps WHERE TaskId = 4714")
            db.ExecuteNonQuery($"INSERT INTO TaskSchedulerSteps (ModuleId, ProcessId, TaskId, StepId, ServerId, Arguments) VALUES ('{SolneZa.GameHosting.SDK.ModuleInfo.ModuleId}', 1, 4714, 2, 1, '" &
                               SolneZa.SDK.Misc.ObjectXml.ObjectToXml(New SolneZa.GameHosting.SDK.Automation.GameHostingCreateInfo() With {.StartUp = SolneZa.SDK.Objects.ServiceStartup.Manual, .Priority = ProcessPriorityClass.Normal}).Replace("'", "''") & "')")
        Finally
            db.Disconnect()
        End Try
        Dim config As New SolneZa.SDK.Objects.ApiConfig(4714)
        Dim settings = SolneZa.GameHosting.SDK.Objects.Extensions.GetGameHostingModuleSettings(config)
        settings.SetValue(SolneZa.GameHosting.SDK.Objects.Extensions.ApiConfigSettings.TeamSpeakServerIds, {"4714"}, GetType(String()))
        SolneZa.GameHosting.SDK.Objects.Extensions.SaveGameHostingModuleSettings(config, settings)

        Dim args As New XmlField()
        args.SetValue("ApiConfigId", 4714) : args.SetValue("Datacenter", 1) : args.SetValue("Version", 3) : args.SetValue("CreateMethod", 2)
        Dim process As New SolneZa.GameHosting.Automation.AutomationProcesses() With {.ServerId = 1}
        process.Start(New SolneZa.TaskScheduler.ModuleApi.StepArguments With {.Command = "AssignFreeTeamSpeak", .TaskId = 4714, .Arguments = args.ToString()})

        Assert.Null(process.Exception)
        Dim createInfo = CType(SolneZa.SDK.Misc.ObjectXml.XmlToObject(New SolneZa.TaskScheduler.SDK.Objects.TaskStep(4714, 2).Arguments,
                                   GetType(SolneZa.GameHosting.SDK.Automation.GameHostingCreateInfo)), SolneZa.GameHosting.SDK.Automation.GameHostingCreateInfo)
        Assert.Equal(4714, createInfo.ServerId)
    End Sub

End Class
