Imports System.Collections.Specialized
Imports System.Diagnostics

''' <summary>
''' The private MariaDB of deploy/db.sh (loopback only) and the SDK's application settings that
''' point the SDK's DatabaseManager at it.
''' </summary>
Public Module TestDatabase

    Public ReadOnly Property RepoRoot As String
        Get
            ' The test domain's folder, or (tests run in the runner's own domain) the test assembly's.
            Dim dir As DirectoryInfo = Nothing
            For Each start In {AppDomain.CurrentDomain.BaseDirectory, Path.GetDirectoryName(New Uri(Reflection.Assembly.GetExecutingAssembly().CodeBase).LocalPath)}
                dir = New DirectoryInfo(start)
                Do Until dir Is Nothing OrElse File.Exists(Path.Combine(dir.FullName, "deploy", "db.sh"))
                    dir = dir.Parent
                Loop
                If dir IsNot Nothing Then Exit For
            Next
            If dir Is Nothing Then Throw New InvalidOperationException("deploy/db.sh not found above the test folder.")
            Return dir.FullName
        End Get
    End Property

    ''' <summary>True when the MariaDB server is installed (.ci/run installs mariadb-server).</summary>
    Public ReadOnly Property MariaDbInstalled As Boolean
        Get
            Return File.Exists("/usr/sbin/mariadbd") OrElse File.Exists("/usr/sbin/mysqld")
        End Get
    End Property

    ''' <summary>
    ''' Starts (or finds) the MariaDB of deploy/db.sh, makes sure database <paramref name="name"/>
    ''' exists for the panel's user and returns a connection string to it.
    ''' </summary>
    Public Function StartMariaDb(name As String) As String
        Dim info As New ProcessStartInfo("bash", $"""{Path.Combine(RepoRoot, "deploy", "db.sh")}""") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        info.EnvironmentVariables("SOLNEZA_DB_NAME") = name
        Using p = Process.Start(info)
            Dim output = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("deploy/db.sh could not start MariaDB: " & output)
        End Using
        Dim dbDir = If(Environment.GetEnvironmentVariable("SOLNEZA_DB_DIR"), Path.Combine(RepoRoot, ".run", "mysql"))
        Dim port = File.ReadAllText(Path.Combine(dbDir, "port")).Trim()
        Return $"Server=127.0.0.1;Port={port};Database={name};User ID=solneza;Password=solneza"
    End Function

    ''' <summary>
    ''' Points the SDK at database <paramref name="name"/> through the provider the deployed
    ''' settings name (201 MySqlConnectorManager) and loads Emulator.sql into it if it is empty,
    ''' as the program's start does. The database is made afresh once per test run, so rows left
    ''' by an aborted run and an older schema do not carry over.
    ''' </summary>
    Public Sub UseApplicationDatabase(Optional name As String = "solneza_app_tests")
        Dim cs = StartMariaDb(name)
        UseSettings("DatabaseClass", "SolneZa.DatabaseProviders.MySql.MySqlConnectorManager, SolneZa.DatabaseProviders.MySql",
                    "ConnectionString", cs, "IsEncrypted", "false", "DatabasePath", Path.Combine(RepoRoot, "deploy", "Database"))
        If _freshDatabase = name Then Return
        Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager(False)
        Try
            db.ExecuteNonQuery($"DROP DATABASE {name}")
            db.ExecuteNonQuery($"CREATE DATABASE {name}")
            db.ExecuteNonQuery($"USE {name}")
            db.ImportDatabaseIfEmpty()
            _freshDatabase = name
        Finally
            db.Disconnect()
        End Try
    End Sub

    Private _freshDatabase As String

    ''' <summary>Replaces the SDK's application settings with these keys (plus the switches and folders it reads, as deploy/bin's config sets them; the folders go to the temp folder).</summary>
    Public Sub UseSettings(ParamArray pairs As String())
        Dim settings As New NameValueCollection From {
            {"IsDebugEnabled", "false"}, {"IsDebugSqlEnabledFromWebConfig", "false"}, {"Cache.Enabled", "false"}}
        For Each folder In {"SharedPath", "LogPath", "CachePath", "TempPath", "BackupPath"}
            settings(folder) = Path.Combine(Path.GetTempPath(), "solneza-tests", folder)
        Next
        For i = 0 To pairs.Length - 1 Step 2
            settings(pairs(i)) = pairs(i + 1)
        Next
        SolneZa.SDK.Utility.AppSettings = settings
    End Sub

End Module

''' <summary>A fact that is skipped, saying why, where the MariaDB server is not installed.</summary>
Public Class MariaDbFactAttribute
    Inherits FactAttribute

    Public Sub New()
        If Not TestDatabase.MariaDbInstalled Then Skip = "MariaDB is not installed (apt-get install mariadb-server); deploy/db.sh cannot start it."
    End Sub
End Class
