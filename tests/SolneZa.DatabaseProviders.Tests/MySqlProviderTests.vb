Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.DatabaseProviders.MySql

''' <summary>201 against the MariaDB of deploy/db.sh.</summary>
<Collection("SDK settings")>
Public Class MySqlProviderTests

    Private Const ConnectorClass As String = "SolneZa.DatabaseProviders.MySql.MySqlConnectorManager, SolneZa.DatabaseProviders.MySql"

    <MariaDbFact>
    Public Sub ConfiguredManager_RoundTrip()
        Dim cs = StartMariaDb("solneza_tests")
        UseSettings("DatabaseClass", ConnectorClass, "ConnectionString", cs, "IsEncrypted", "false")
        Dim db = DatabaseManager.CreateDatabaseManager(False)
        Assert.IsType(Of MySqlConnectorManager)(db)
        Try
            ProviderRoundTrip.Run(db, "provider_roundtrip", rowsFound:=3)
        Finally
            db.Disconnect()
        End Try
    End Sub

    <MariaDbFact>
    Public Sub DevartManager_RoundTrip()
        Dim cs = StartMariaDb("solneza_tests")
        UseSettings()
        Dim db As New MySqlManager(False)
        db.Connect(cs)
        Try
            ProviderRoundTrip.Run(db, "provider_roundtrip_devart", rowsFound:=3)
        Finally
            db.Disconnect()
        End Try
    End Sub

    ''' <summary>The column type the connector gives an unbounded (length 0) binary column is one MariaDB takes.</summary>
    <MariaDbFact>
    Public Sub AnUnboundedBinaryColumnTypeIsTakenByMariaDb()
        Dim cs = StartMariaDb("solneza_tests")
        UseSettings("DatabaseClass", ConnectorClass, "ConnectionString", cs, "IsEncrypted", "false")
        Dim db = DatabaseManager.CreateDatabaseManager(False)
        Dim columnType = CStr(GetType(MySqlConnectorManager).GetMethod("GetColumnDataType", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(db, New Object() {ColumnDataType.rtVarBinary, 0}))
        Try
            db.ExecuteNonQuery("DROP TABLE IF EXISTS unbounded_binary")
            db.ExecuteNonQuery($"CREATE TABLE unbounded_binary (Data {columnType})")
            db.ExecuteNonQuery("DROP TABLE unbounded_binary")
        Finally
            db.Disconnect()
        End Try
    End Sub

    ''' <summary>A command whose connection the server drops is run again on a new connection.</summary>
    <MariaDbFact>
    Public Sub ADroppedConnectionIsNoticedAndTheCommandRunsAgain()
        Dim cs = StartMariaDb("solneza_tests")
        UseSettings("DatabaseClass", ConnectorClass, "ConnectionString", cs, "IsEncrypted", "false")
        Dim db = DatabaseManager.CreateDatabaseManager(False)
        Try
            db.ExecuteNonQuery("DROP TABLE IF EXISTS dropped_connection")
            db.ExecuteNonQuery("CREATE TABLE dropped_connection (slept INT)")
            Dim killer As New Threading.Thread(
                Sub()
                    Using other As New MySql.Data.MySqlClient.MySqlConnection(cs)
                        other.Open()
                        For i = 1 To 50
                            Threading.Thread.Sleep(100)
                            Dim id = New MySql.Data.MySqlClient.MySqlCommand("SELECT ID FROM information_schema.PROCESSLIST WHERE INFO LIKE 'INSERT INTO dropped_connection%'", other).ExecuteScalar()
                            If id IsNot Nothing Then
                                Call New MySql.Data.MySqlClient.MySqlCommand("KILL " & CStr(id), other).ExecuteNonQuery()
                                Exit For
                            End If
                        Next
                    End Using
                End Sub)
            killer.Start()
            db.ExecuteNonQuery("INSERT INTO dropped_connection SELECT SLEEP(2)")
            killer.Join()
            Assert.Equal(1, db.TableSelect(New TableList("dropped_connection"), New WhereList("slept", 0)).Rows.Count)
        Finally
            db.Disconnect()
        End Try
    End Sub

    ''' <summary>A query the server refuses on a live connection fails at once, without the attempts that wait for a connection.</summary>
    <MariaDbFact>
    Public Sub ARefusedQueryFailsAtOnce()
        Dim cs = StartMariaDb("solneza_tests")
        UseSettings()
        Dim db As New MySqlManager(False)
        db.Connect(cs)
        Try
            Dim watch = Stopwatch.StartNew()
            Assert.Throws(Of DatabaseException)(Sub() db.Execute("SELECT * FROM missing_table"))
            Assert.InRange(watch.Elapsed.TotalSeconds, 0, 10)
        Finally
            db.Disconnect()
        End Try
    End Sub

    ''' <summary>A bulk insert that ignores duplicates skips the row whose key is taken and writes the others.</summary>
    <MariaDbFact>
    Public Sub BulkInsertIgnoringDuplicatesSkipsTakenKeys()
        Dim cs = StartMariaDb("solneza_tests")
        UseSettings("DatabaseClass", ConnectorClass, "ConnectionString", cs, "IsEncrypted", "false")
        Dim db = DatabaseManager.CreateDatabaseManager(False)
        Try
            db.ExecuteNonQuery("DROP TABLE IF EXISTS bulk_ignore")
            db.ExecuteNonQuery("CREATE TABLE bulk_ignore (Id INT NOT NULL PRIMARY KEY, Name VARCHAR(50) NOT NULL)")
            db.ExecuteNonQuery("INSERT INTO bulk_ignore VALUES (1, 'Ann')")
            Dim rows As New DataTable
            rows.Columns.Add("Id", GetType(Integer))
            rows.Columns.Add("Name", GetType(String))
            rows.Rows.Add(1, "Bea")
            rows.Rows.Add(2, "Cy")
            db.Insert("bulk_ignore", rows, True)
            Dim names = db.TableSelect(New TableList("bulk_ignore"), New WhereList()).Rows.Cast(Of DataRow).
                OrderBy(Function(r) Convert.ToInt32(r("Id"))).Select(Function(r) CStr(r("Name"))).ToArray()
            Assert.Equal({"Ann", "Cy"}, names)
            db.ExecuteNonQuery("DROP TABLE bulk_ignore")
        Finally
            db.Disconnect()
        End Try
    End Sub

    ''' <summary>The start's import: an empty database gets Emulator.sql, a filled one is left alone.</summary>
    <MariaDbFact>
    Public Sub ImportDatabaseIfEmpty_LoadsEmulatorSqlOnce()
        Dim cs = StartMariaDb("solneza_import")
        UseSettings("DatabaseClass", ConnectorClass, "ConnectionString", cs, "IsEncrypted", "false",
                    "DatabasePath", Path.Combine(RepoRoot, "deploy", "Database"))
        Dim db = DatabaseManager.CreateDatabaseManager(False)
        Try
            db.ExecuteNonQuery("DROP DATABASE solneza_import")
            db.ExecuteNonQuery("CREATE DATABASE solneza_import")
            db.ExecuteNonQuery("USE solneza_import")
            db.ImportDatabaseIfEmpty()
            Dim script = File.ReadAllText(Path.Combine(RepoRoot, "deploy", "Database", "Emulator.sql"))
            Assert.Equal(Text.RegularExpressions.Regex.Matches(script, "^CREATE (TABLE|VIEW) ", Text.RegularExpressions.RegexOptions.Multiline).Count, db.Tables.Rows.Count)
            db.ExecuteNonQuery("DELETE FROM Settings WHERE SettingName = 'ModuleVersion_SolneZa'")
            db.ImportDatabaseIfEmpty()
            Assert.Equal(0, db.TableSelect(New TableList("Settings"), New WhereList("SettingName", "ModuleVersion_SolneZa")).Rows.Count)
        Finally
            db.Disconnect()
        End Try
    End Sub

End Class
