Imports System.Text
Imports System.Web
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Scripting
Imports SolneZa.SDK.DynamicForms
Imports SolneZa.SDK.VirtualFileSystem

Public Class SecurityTests

    <Fact>
    Public Sub EncryptionRoundTripsAndNeedsTheKey()
        Dim secret As String = Encryption.EncryptString128Bit("p@ss word/1", "key-one")
        Assert.NotEqual("p@ss word/1", secret)
        Assert.Equal("p@ss word/1", Encryption.DecryptString128Bit(secret, "key-one"))
        Assert.ThrowsAny(Of Global.System.Security.Cryptography.CryptographicException)(Function() Encryption.DecryptString128Bit(secret, "key-two"))
    End Sub

    <Fact>
    Public Sub PasswordRulesCheckLengthUpperCaseDigitsAndSymbolsInTurn()
        RecordingDatabase.Install()
        Dim config As New SecurityConfig()
        config.EnforcePasswordRulesUsers = True
        config.MinPasswordLength = 8
        config.UpperCaseCharacters = 1
        config.NumericCharacters = 1
        config.NonAlphaNumericCharacters = 1

        Dim tooShort = config.CheckPasswordRules(5, Objects.UserType.User, "Ab1!")
        Assert.False(tooShort.PassedLength)
        Dim noDigit = config.CheckPasswordRules(5, Objects.UserType.User, "Abcdefgh!")
        Assert.True(noDigit.PassedUpperCaseChars)
        Assert.False(noDigit.PassedNumericChars)
        Dim good = config.CheckPasswordRules(5, Objects.UserType.User, "Abcdefg1!")
        Assert.True(good.PassedNonAlphaNumericChars)
        ' Admins are only held to the rules when EnforcePasswordRulesAdmins is set.
        Assert.True(config.CheckPasswordRules(2, Objects.UserType.Admin, "a").PassedLength)
    End Sub

    <Fact>
    Public Sub PermissionStringsParseIntoGroupsOfPermissions()
        Dim parser As New PermissionsParser("({core,-1,8})({core,2,16})({core,13,4}{games,2,32,260})")
        Assert.Equal(3, parser.Groups.Length)
        Dim last = parser.Groups(2).Permissions
        Assert.Equal(2, last.Length)
        Assert.Equal("games", last(1).ModuleId)
        Assert.Equal(2, last(1).PermissionId)
        Assert.Equal(PermissionFlags.UserSubAdministrators, last(1).Flags)
        Assert.Equal(CType(260, PermissionFlags), last(1).CustomFlags)
        Assert.Equal(-1, parser.Groups(0).Permissions(0).PermissionId)
        ' Without parentheses the permissions form one group; an empty string gives none.
        Assert.Equal(2, New PermissionsParser("{core,-1,12}{core,-1,13}").Groups(0).Permissions.Length)
        Assert.Empty(New PermissionsParser(String.Empty).Groups)
    End Sub

    <Fact>
    Public Sub PermissionsHoldOnlyForTheRoleKindsTheirFlagsName()
        RecordingDatabase.Install()
        ' A new user has no owner, role or main account: a normal user, not a sub-user.
        Dim user As New Objects.User()
        Assert.True(SecurityManager.UserHasGroupPermissions(user, New PermissionsParser("({core,-1,64})").Groups))
        Assert.False(SecurityManager.UserHasGroupPermissions(user, New PermissionsParser("({core,-1,2048})").Groups))
    End Sub

    <Fact>
    Public Sub EachStandardPermissionHasItsOwnId()
        ' A role's permission rows hold these ids, so two members with one id grant each other.
        Dim ids = [Enum].GetValues(GetType(StandardPermission)).Cast(Of Integer)()
        Assert.Equal(ids.Count(), ids.Distinct().Count())
    End Sub

    <Fact>
    Public Sub AModuleSecurityClassRefusalEndsItsGroup()
        RecordingDatabase.Install()
        Dim modules As New DataTable()
        modules.Columns.Add("ModuleId")
        modules.Columns.Add("NameSpace")
        modules.Rows.Add("support", GetType(Support.SDK.Security.SupportSecurity).AssemblyQualifiedName)
        RecordingDatabase.Answer = Function(sql) If(sql.Contains("gsp_Modules"), modules.Copy(), Nothing)
        Try
            ' The support module refuses its custom flag 4 (ticket view of sub-users) to a normal user.
            Dim user As New Objects.User()
            Assert.False(SecurityManager.UserHasGroupPermissions(user, New PermissionsParser("({support,-1,0,4}{core,-1,0})").Groups))
            Assert.True(SecurityManager.UserHasGroupPermissions(user, New PermissionsParser("({support,-1,512,4}{core,-1,0})").Groups))
        Finally
            RecordingDatabase.Answer = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub TheStoredPasswordHashIsNoPassword()
        RecordingDatabase.Install()
        ' The switch and the hash column are read under hidden names; these are their stand-in texts.
        SolneZa.SDK.Utility.AppSettings("392258605") = "true"
        HttpContext.Current = New HttpContext(New HttpRequest(String.Empty, "http://localhost/", String.Empty), New HttpResponse(New StringWriter()))
        Try
            Dim user As New Objects.User()
            user.Password = "Secret1!"
            Assert.True(user.ComparePassword("Secret1!"))
            Assert.False(user.ComparePassword(CStr(user.ObjectData.Rows(0)("392257553"))))
        Finally
            HttpContext.Current = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub FilePermissionFiltersApplyToTheFilesTheyName()
        Dim root As String = Path.Combine(Path.GetTempPath(), "solneza-sdk-vfs-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(root)
        Dim files As New VirtualDirectory(SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem(), root, Permission.All, "files")
        ' Config files may be read but not written; the file "srcds" may not be read.
        files.SetFilePermissions("*.cfg", Permission.Read)
        files.SetFilePermissions("srcds", Permission.ListDirectory)
        Assert.False(files.CanCreateFile(Path.Combine(root, "server.cfg")))
        Assert.True(files.CanCreateFile(Path.Combine(root, "motd.txt")))
        Assert.False(files.CanReadFile(Path.Combine(root, "srcds")))
        Assert.True(files.CanReadFile(Path.Combine(root, "my_srcds")))
    End Sub

End Class

Public Class MailTemplateTests

    <Fact>
    Public Sub AnAccountsTemplatesAreReadUnderItsOwner()
        RecordingDatabase.Install()
        ' User 7, a sub admin of user 5; its columns are read under hidden names, given here under
        ' their stand-in texts (user id, owner id, role id, the role's sub admin mark).
        Dim users As New DataTable()
        For Each column In {"392290164", "392269636", "392269716", "392269741"}
            users.Columns.Add(column, GetType(Integer))
        Next
        users.Rows.Add(7, 5, 3, 1)
        RecordingDatabase.Answer = Function(sql) If(sql.Contains("392265558"), users.Copy(), Nothing)
        RecordingDatabase.Statements.Clear()
        Try
            Objects.CustomMailTemplate.GetCustomMailTemplatesBasedOnId(7, Nothing, -1)
        Finally
            RecordingDatabase.Answer = Nothing
        End Try
        Assert.Contains("UserId=5", RecordingDatabase.Statements.Last())
    End Sub

End Class

Public Class UserTests

    <Fact>
    Public Sub SubAdminsAreTheUsersWithASubAdminRole()
        RecordingDatabase.Install()
        ' User 2 is the administrator, whose sub admins are read without a permission check.
        Dim owner As New Objects.User()
        owner.UserId = 2
        RecordingDatabase.Statements.Clear()
        owner.GetSubAdmins()
        Assert.Contains("tc_roles.is_sub_admin_role=1", RecordingDatabase.Statements.Last())
        Assert.DoesNotContain("subuser_owner_id=1", RecordingDatabase.Statements.Last())
    End Sub

End Class

Public Class UserMessageTests

    <Fact>
    Public Sub MessagesAfterASentDateAreSelectedInUtc()
        RecordingDatabase.Install()
        HttpContext.Current = New HttpContext(New HttpRequest(String.Empty, "http://localhost/", String.Empty), New HttpResponse(New StringWriter()))
        ' The server runs at UTC+5:30 here; sent dates are stored in UTC and read in that zone.
        Dim zone As String = Environment.GetEnvironmentVariable("TZ")
        Environment.SetEnvironmentVariable("TZ", "Asia/Kolkata")
        TimeZoneInfo.ClearCachedData()
        RecordingDatabase.Statements.Clear()
        Try
            Dim message As New Objects.UserMessage()
            message.SentDate = New Date(2024, 3, 1, 12, 0, 0, DateTimeKind.Utc)
            Objects.UserMessage.GetMessages(5, message.SentDate)
        Finally
            Environment.SetEnvironmentVariable("TZ", zone)
            TimeZoneInfo.ClearCachedData()
            HttpContext.Current = Nothing
        End Try
        Assert.Contains("'2024-03-01 12:00:00'", RecordingDatabase.Statements.Last())
    End Sub

End Class

Public Class ServerEnabledComponentTests

    <Fact>
    Public Sub ALoadedComponentIsVisibleAsItsComponentRowSays()
        RecordingDatabase.Install()
        Dim row As New DataTable()
        For Each column In {"ComponentId", "ServerId", "IsVisible"}
            row.Columns.Add(column, GetType(Integer))
        Next
        row.Columns.Add("ModuleId")
        row.Rows.Add(2, 1, 1, "{E8EE0EB0-429C-4095-BA19-C583A92B35DC}")
        RecordingDatabase.Answer = Function(sql) If(sql.Contains("MonitorComponent.IsVisible"), row.Copy(), Nothing)
        Try
            Assert.True(New Objects.ServerEnabledComponent("{E8EE0EB0-429C-4095-BA19-C583A92B35DC}", 2, 1).Visible)
        Finally
            RecordingDatabase.Answer = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub SavingOneListedComponentLeavesItsSiblingsTheirNamesAndClasses()
        RecordingDatabase.Install()
        Dim rows As New DataTable()
        For Each column In {"ComponentId", "ServerId", "ComponentType", "IsVisible", "SeparateProcess"}
            rows.Columns.Add(column, GetType(Integer))
        Next
        For Each column In {"ModuleId", "Name", "ComponentClass"}
            rows.Columns.Add(column)
        Next
        rows.Rows.Add(2, 1, 1, 1, 0, "{E8EE0EB0-429C-4095-BA19-C583A92B35DC}", "FTP server", "SolneZa.FtpServer.FtpService")
        rows.Rows.Add(3, 1, 1, 1, 0, "{E8EE0EB0-429C-4095-BA19-C583A92B35DC}", "Web server", "SolneZa.Monitor.PublicWebService")
        RecordingDatabase.Answer = Function(sql) If(sql.Contains("MonitorComponent.IsVisible"), rows.Copy(), Nothing)
        Try
            Dim components = Objects.ServerEnabledComponent.GetServerComponents(1).Cast(Of Objects.ServerEnabledComponent)().ToList()
            components(0).SeparateProcess = True
            components(0).Save()
            Assert.Equal("Web server", components(1).Name)
            Assert.Equal("SolneZa.Monitor.PublicWebService", components(1).ComponentClass)
        Finally
            RecordingDatabase.Answer = Nothing
        End Try
    End Sub

End Class

Public Class DatabaseManagerTests

    <Fact>
    Public Sub WhereValuesArePreparedAndQuoted()
        RecordingDatabase.Statements.Clear()
        Using db As New RecordingDatabase(True)
            db.Delete("users", New WhereList("name", "O'Brien"))
        End Using
        Dim sql As String = RecordingDatabase.Statements.Single()
        Assert.StartsWith("DELETE FROM users WHERE ", sql)
        Assert.Contains("name='O''Brien'", sql)
    End Sub

    <Fact>
    Public Sub AWhereGroupJoinsItsListsWithItsOperator()
        RecordingDatabase.Statements.Clear()
        Dim group As New WhereGroup(New WhereList("name", "ann"))
        group.Add(New WhereList("UserId", 5))
        group.Operator = WhereOperator.Or
        Using db As New RecordingDatabase(True)
            db.TableSelect(New TableList("users"), New WhereGroups(group))
        End Using
        Assert.EndsWith(" WHERE ((name='ann') OR (UserId=5))", RecordingDatabase.Statements.Single())
    End Sub

    <Fact>
    Public Sub ColumnsAreAddedAndAlteredWithTheirDefinition()
        RecordingDatabase.Statements.Clear()
        Using db As New RecordingDatabase(True)
            db.AddColumn("users", New SqlColumnInfo("Nick", ColumnDataType.String, 0, False, "x"))
            db.AlterColumn("users", "Nick", New SqlColumnInfo("Nick", ColumnDataType.String, 0, False))
        End Using
        Assert.Equal({"ALTER TABLE users ADD Nick TEXT NOT NULL DEFAULT ''", "ALTER TABLE users ALTER COLUMN Nick TEXT NOT NULL"}, RecordingDatabase.Statements)
    End Sub

    <Fact>
    Public Sub AFractionalDoubleIsInsertedWithAPointInACommaCulture()
        RecordingDatabase.Statements.Clear()
        Dim rows As New DataTable
        rows.Columns.Add("Ratio", GetType(Double))
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("de-DE")
            Using db As New RecordingDatabase(True)
                db.Insert("stats", rows.Rows.Add(1.5))
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal("INSERT INTO stats(Ratio)VALUES(1.5)", RecordingDatabase.Statements.Single())
    End Sub

    <Fact>
    Public Sub ANullDateStaysNullWhenRetrievedDatesAreConvertedToLocal()
        RecordingDatabase.Install()
        SolneZa.SDK.Utility.AppSettings("IsDebugSqlEnabledFromWebConfig") = "false"
        Dim rows As New DataTable
        rows.Columns.Add("LastLogin", GetType(DateTime))
        rows.Rows.Add(DBNull.Value)
        Using db As New RecordingDatabase(True)
            db.ConvertRetrievedDatesToLocal = True
            Dim result = CType(db, IDatabaseProvider).ConvertDataReaderToDataSet(rows.CreateDataReader())
            Assert.True(IsDBNull(result.Tables(0).Rows(0)("LastLogin")))
        End Using
    End Sub

End Class

Public Class XmlFieldTests

    <Fact>
    Public Sub TryGetValueFindsAStoredValue()
        Dim field As IDictionary(Of String, Object) = New SolneZa.SDK.Database.XmlField()
        field("Slots") = "12"
        Dim value As Object = Nothing
        Assert.True(field.TryGetValue("Slots", value))
        Assert.Equal("12", value)
    End Sub

    <Fact>
    Public Sub RemoveTellsThatAValueWasRemoved()
        Dim field As IDictionary(Of String, Object) = New SolneZa.SDK.Database.XmlField()
        field("Slots") = "12"
        field("Port") = "27015"
        Assert.True(field.Remove("Slots"))
        Assert.True(field.Remove(New KeyValuePair(Of String, Object)("Port", "27015")))
        Assert.Equal(0, field.Count)
    End Sub

End Class

Public Class TextTests

    <Fact>
    Public Sub InputParserReplacesVariablesPropertiesAndCustomVariables()
        Dim parser As New InputParser("Hi $[Name], $[Server.Ip] ![Slots] $[Unset]")
        Assert.Equal({"Name", "Unset"}, parser.Variables)
        parser.SetVariableValue("Name", "Ann")
        parser.SetPropertyValue("Server.Ip", "10.0.0.1")
        parser.SetCustomVariableValue("Slots", "12")
        Assert.Equal("Hi Ann, 10.0.0.1 12 $[Unset]", parser.GetOutput())
    End Sub

    <Fact>
    Public Sub InputParserKeepsEachScriptBlocksNameAndBody()
        ' Blocks are named by the engine's short name; each body is its own entry.
        Dim parser As New InputParser("a ${ipy}<%x = 1%> b ${ipy}&lt;%y = 2%&gt;")
        Assert.Equal({New KeyValuePair(Of String, String)("ipy", "x = 1"), New KeyValuePair(Of String, String)("ipy", "y = 2")}, parser.Scripts)
        parser.SetScriptValue("y = 2", "done")
        Assert.Equal("a ${ipy}<%x = 1%> b done", parser.GetOutput())
    End Sub

    <Fact>
    Public Sub FormParserStripsTheChosenCommentStyle()
        Assert.Equal("a = 1", FormParser.StripComments("a = 1" & vbTab & "REM note", CommentTypes.[Rem]))
        Assert.Equal("a = 1" & vbTab & "REM note", FormParser.StripComments("a = 1" & vbTab & "REM note", CommentTypes.None))
    End Sub

    <Fact>
    Public Sub DatesConvertBetweenUtcAndServerTime()
        Dim utc As New Date(2024, 3, 1, 12, 0, 0, DateTimeKind.Utc)
        Dim local As Date = Dates.UniversalTimeToCurrentTimeZone(utc)
        Assert.Equal(utc.ToLocalTime(), local)
        Assert.Equal(utc, Dates.CurrentTimeZoneToUniversalTime(local))
        Assert.Throws(Of Exception)(Function() Dates.UniversalTimeToCurrentTimeZone(New Date(2024, 3, 1, 12, 0, 0, DateTimeKind.Local)))
        Assert.Equal(New Date(2024, 2, 29), Dates.ParseDateTime("29/02/2024", "dd/MM/yyyy"))
    End Sub

End Class

Public Class CompressionTests

    Private Shared Function MakeSource() As String
        Dim root As String = Path.Combine(Path.GetTempPath(), "solneza-sdk-zip-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(root, "cfg"))
        File.WriteAllText(Path.Combine(root, "server.txt"), "hello")
        File.WriteAllText(Path.Combine(root, "cfg", "game.ini"), "port=27015")
        Return root
    End Function

    <Fact>
    Public Sub TarArchivesRoundTripThroughCompressionTools()
        RecordingDatabase.Install()
        Dim source As String = MakeSource()
        Dim archive As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".tar")
        Dim target As String = Path.Combine(Path.GetTempPath(), "solneza-sdk-out-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(target)
        Dim tools As New CompressionTools() With {.ThrowException = True}
        tools.Compress(source, {"server.txt", Path.Combine("cfg", "game.ini")}, archive)
        tools.Decompress(archive, target)
        Assert.Equal("hello", File.ReadAllText(Path.Combine(target, "server.txt")))
        Assert.Equal("port=27015", File.ReadAllText(Path.Combine(target, "cfg", "game.ini")))
    End Sub

    <Fact>
    Public Sub ArchivingAgainUnderTheSameNameReplacesTheOldArchive()
        RecordingDatabase.Install()
        Dim source As String = MakeSource()
        Dim archive As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".tar.gz")
        Dim tools As New CompressionTools() With {.ThrowException = True}
        tools.Compress(source, {"server.txt", "cfg"}, archive)
        ' The second, smaller archive is written over the first one and keeps none of its bytes.
        tools.Compress(source, {"server.txt"}, archive)
        Dim fresh As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".tar.gz")
        tools.Compress(source, {"server.txt"}, fresh)
        Assert.Equal(New FileInfo(fresh).Length, New FileInfo(archive).Length)
    End Sub

    <Fact>
    Public Sub ZipArchivesRoundTripAndUnsafeEntriesAreRefused()
        RecordingDatabase.Install()
        Dim source As String = MakeSource()
        Dim archive As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".zip")
        Dim target As String = Path.Combine(Path.GetTempPath(), "solneza-sdk-out-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(target)
        Dim tools As New CompressionTools() With {.ThrowException = True, .KeepListOfExtractedFiles = True}
        File.WriteAllBytes(archive, tools.CreateZipInMemory(source, {"server.txt", "cfg/game.ini"}, 6, String.Empty).ToArray())
        tools.Decompress(archive, target)
        Assert.Equal("port=27015", File.ReadAllText(Path.Combine(target, "cfg", "game.ini")))

        ' A read-only virtual directory refuses to create files.
        Dim other As String = Path.Combine(Path.GetTempPath(), "solneza-sdk-ro-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(other)
        Dim readOnlyRoot As New VirtualDirectory(SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem(), other, Permission.ListDirectory Or Permission.ReadFile, "ro")
        Assert.ThrowsAny(Of Exception)(Sub() tools.Decompress(archive, other, readOnlyRoot))
        Assert.False(File.Exists(Path.Combine(other, "server.txt")))
    End Sub

End Class

Public Class MonitorCredentialTests

    Private Class LinuxServer
        Inherits Objects.Server

        Public Sub New()
            SetValue("IP", "127.0.0.1")
            SetValue("MonitorLogin", "monitor")
            SetValue("MonitorPassword", Encryption.EncryptString128Bit("s3cret"))
            OperatingSystem = Objects.OperatingSystem.Linux
        End Sub
    End Class

    Private Class MasterClient
        Inherits RecordingDatabase

        Public Sub New()
            MyBase.New(True)
        End Sub

        Public Sub Run(sql As String)
            ExecuteSqlWithWebService(sql)
        End Sub
    End Class

    <Fact>
    Public Sub MonitorServiceOfALinuxServerGetsTheLoginAsCredentialsNotInTheUrl()
        RecordingDatabase.Install()
        Dim service As New SolneZa.SDK.Web.References.ServerUtilities.ServerUtilities()
        Remote.WebServices.WebServiceManager.Configure(New LinuxServer(), service)
        ' A Linux server's URL carries the basic-auth marker, also when no language is asked for.
        Assert.Equal("?auth=basic", New Uri(service.Url).Query)
        Dim credential = DirectCast(service.Credentials, Net.NetworkCredential)
        Assert.Equal("monitor", credential.UserName)
        Assert.Equal("s3cret", credential.Password)
    End Sub

    <Fact>
    Public Sub MasterWebServiceGetsTheLoginInTheAuthorizationHeaderNotInTheUrl()
        RecordingDatabase.Install()
        SolneZa.SDK.Utility.AppSettings("IsDebugSqlEnabledFromWebConfig") = "false"
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = DirectCast(free.LocalEndpoint, Net.IPEndPoint).Port
        free.Stop()
        ' The monitor's web server (233) takes the basic login from the Authorization header, as this listener does.
        Using listener As New Net.HttpListener()
            listener.Prefixes.Add(String.Format("http://127.0.0.1:{0}/", port))
            listener.AuthenticationSchemes = Net.AuthenticationSchemes.Basic
            listener.Start()
            Dim request = listener.GetContextAsync()
            Dim client As New MasterClient() With {.MasterWebServiceUrl = New Uri(String.Format("http://monitor:s3cret@127.0.0.1:{0}/Monitor/Standard/ServerUtilities.asmx", port))}
            Dim sqlCall = Threading.Tasks.Task.Run(Sub() client.Run("SELECT 1"))
            Assert.True(request.Wait(30000))
            request.Result.Response.StatusCode = 500
            request.Result.Response.Close()
            Assert.ThrowsAny(Of Exception)(Sub() sqlCall.Wait())
            Assert.Equal(String.Empty, request.Result.Request.Url.Query)
            Assert.Equal("s3cret", DirectCast(request.Result.User.Identity, Net.HttpListenerBasicIdentity).Password)
        End Using
    End Sub

End Class
