' Implements a MySQL-specific database manager on top of the shared DatabaseManager base class.
' Connections are built from the application settings or from a passed connection string, pinged,
' and rebuilt from the pool when a ping fails. Connect and Execute both retry with one-second
' pauses, and the _isImportingDb flag keeps Connect to a single attempt while an Execute attempt
' is running. Non-query statements can be redirected to a second MySqlManager whose
' ParentConnection points back at this one. Dump, import and script methods connect on demand and
' restore AutoDisconnect when they finish.
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.Interfaces
Imports System.Data
Imports Devart.Data.MySql
Imports System.Linq
Imports System.Text
Imports System.IO

Public Class MySqlManager
    Inherits DatabaseManager

    ''' <summary>
    ''' Set by Connect(connectionString) and reused by the parameterless Connect, so reconnects go
    ''' back to the same server instead of the settings-based pool.
    ''' </summary>
    Private _lastConnectionString As String = Nothing
    ''' <summary>
    ''' Total match count from the last paged SELECT, read through FOUND_ROWS() in Execute.
    ''' </summary>
    Private _virtualRowsFound As ULong
    ''' <summary>
    ''' Held in a field only while DumpDatabase(dumpStats, stream) runs; that method's Finally block
    ''' disposes it and sets it back to Nothing.
    ''' </summary>
    Private WithEvents DbDump As MySqlDump
    ''' <summary>
    ''' Created lazily by ExecuteNonQuery the first time the config file is found, then reused and
    ''' disposed together with this instance.
    ''' </summary>
    Private _replicationConnection As MySqlManager
    ''' <summary>
    ''' Non-Nothing only on a replication child, which makes IsReplicationConnection True and stops
    ''' that child from redirecting again.
    ''' </summary>
    Private _parentConnection As MySqlManager
    ''' <summary>
    ''' True only during each Execute attempt, so that Connect drops to a single attempt and does
    ''' not nest its own 30 retries inside Execute's loop.
    ''' </summary>
    Private _isImportingDb As Boolean = False
    Private _disposed As Boolean = False
    ''' <summary>
    ''' Shared across all instances and left as Nothing until the first qualifying INSERT, so the
    ''' check behind it runs once per process and then holds a Boolean.
    ''' </summary>
    Private Shared _supportsMutipleStatements As Object = Nothing


    ''' <summary>
    ''' Placeholder positions differ from one format to the next: the table is {1} in the add
    ''' format, {3} in the change format and {2} in the modify format. Callers must supply arguments
    ''' in the order each format expects.
    ''' </summary>
    Public Sub New()
        SqlCreateTableSyntax = "Create Table {0}"
        SqlNormalColumnFormat = "{0} {1} {2}default {3}"
        SqlNormalColumnNoDefaultFormat = "{0} {1} {2}"
        SqlPrimaryColumnFormat = "{0} {1} {2}auto_increment"
        SqlAddColumnFormat = "Alter Table {1} Add {0}"
        SqlModifyColumnFormat = "Alter Table {3} Change {0} {1} {2}default {4}"
        SqlModifyColumnNoDefaultFormat = "Alter Table {2} Modify {0} {1} {3}"
    End Sub

    Public Sub New(ByVal AutoDisconnect As Boolean)
        Me.New()
        Me.AutoDisconnect = AutoDisconnect
    End Sub

    Private Function HasServerConfig() As Boolean
        Dim config = Utility.AppSettings("TerminateDatabaseServerOnConnectionFailure")
        Dim connectionString = Utility.AppSettings("DatabaseConnectionString")

        If Not String.IsNullOrEmpty(connectionString) Then
            Return (connectionString <> "localhost") And (connectionString <> "127.0.0.1")
        Else
            Return Not String.IsNullOrEmpty(config) AndAlso config <> "localhost"
        End If
    End Function

    Protected Overrides ReadOnly Property IsReplicationConnection As Boolean
        Get
            Return _parentConnection IsNot Nothing
        End Get
    End Property

    Public Property ParentConnection As MySqlManager
        Get
            Return _parentConnection
        End Get
        Set(ByVal value As MySqlManager)
            _parentConnection = value
        End Set
    End Property

    ''' <summary>
    ''' A replication child reads this value from its parent and writes it to both objects, so the
    ''' pair always agrees and Dispose skips both in the same way.
    ''' </summary>
    Public Overrides Property IsThreadConnection As Boolean
        Get
            If _parentConnection IsNot Nothing Then
                Return _parentConnection.IsThreadConnection
            End If
            Return MyBase.IsThreadConnection
        End Get
        Set(ByVal value As Boolean)
            If _parentConnection IsNot Nothing Then _parentConnection.IsThreadConnection = value
            MyBase.IsThreadConnection = value
        End Set
    End Property

    Public Overrides ReadOnly Property DatabaseEngineName As String
        Get
            Return "MySQL"
        End Get
    End Property

    Public Overrides ReadOnly Property DatabaseEngineId As String
        Get
            Return "MySQL"
        End Get
    End Property

    Public Overrides ReadOnly Property VirtualRowsFound As ULong
        Get
            Return _virtualRowsFound
        End Get
    End Property

    Public Overrides ReadOnly Property SupportsVirtualRowsFound As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' MySQL treats + as numeric addition, so string joining goes through CONCAT with the operands
    ''' in the placeholder.
    ''' </summary>
    Public Overrides ReadOnly Property StringAddFormat As String
        Get
            Return "CONCAT({0})"
        End Get
    End Property

    Public Overrides ReadOnly Property SupportsRemoteConnection As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Tables As DataTable
        Get
            Return Execute("SHOW TABLES")
        End Get
    End Property

    Public Overrides ReadOnly Property InsertIgnorePrefix As String
        Get
            Return "INSERT IGNORE "
        End Get
    End Property

    Public Overrides ReadOnly Property SupportsInsertIgnore As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Ssl_cipher holds the cipher of the current session and is empty when the session is not
    ''' encrypted. A missing status row also counts as not secure.
    ''' </summary>
    Public Overrides ReadOnly Property IsSecure As Boolean
        Get
            Dim result = Execute("SHOW STATUS LIKE 'Ssl_cipher'")
            If result.Rows.Count = 0 Then
                Return False
            Else
                Return Not String.IsNullOrEmpty(CStr(result.Rows(0)("Value")))
            End If
        End Get
    End Property

    ''' <summary>
    ''' Prefers the config file that sits next to the application's configuration file. If that file
    ''' is absent, the bare file name is returned, and later File.Exists checks resolve it against
    ''' the current working directory.
    ''' </summary>
    Private Function GetDatabaseConfigPath() As String
        Dim configPath = "ZaltatecNetwork.config"

        If Not String.IsNullOrEmpty(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile) Then
            Dim path = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile), "ZaltatecNetwork.config")
            If System.IO.File.Exists(path) Then
                Return path
            End If
        End If

        Return configPath
    End Function
    Public Overrides Function Execute(ByVal sql As String) As DataTable

        ' Paging example: "SELECT * FROM t" with VirtualRowOffset 20 and VirtualRowCount 10
        ' becomes "SELECT SQL_CALC_FOUND_ROWS  * FROM t LIMIT 20,10". Index 6 is the position just
        ' after the SELECT keyword.
        If VirtualMode And sql.StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) Then
            Dim newSql As New StringBuilder(sql)
            newSql.Insert(6, " SQL_CALC_FOUND_ROWS ")
            newSql.AppendFormat(" LIMIT {0:f0},{1:f0}", VirtualRowOffset, VirtualRowCount)
            Dim result = MyBase.Execute(newSql.ToString())
            ' FOUND_ROWS() reports on the previous SELECT in the same session, so it has to run
            ' right after the paged query. Restoring LastSQLCommand afterwards makes it show the
            ' paged query rather than the count query.
            Dim oldSql = LastSQLCommand
            _virtualRowsFound = CULng(MyBase.Execute("SELECT FOUND_ROWS()").Rows(0)(0))
            MyBase.SetLastSql(oldSql)
            Return result
        Else
            ' A non-paged statement that fails while the connection is down gets up to 30
            ' attempts, with 1 s between them, and each failure is logged. That is about 29 s
            ' of waiting before the last exception is rethrown. One that fails on a live
            ' connection (a constraint violation, a syntax error) is rethrown at once.
            Dim maxRetries As Integer = 30
            For i As Integer = 1 To maxRetries
                Try
                    _isImportingDb = True

                    Dim sqlLocal As String = sql
                    ' The trailing semicolon is considered only for single INSERT ... VALUES
                    ' statements that contain no semicolon yet.
                    If sql.StartsWith("INSERT", StringComparison.InvariantCultureIgnoreCase) AndAlso sql.IndexOf("VALUES", StringComparison.InvariantCultureIgnoreCase) <> -1 AndAlso sql.IndexOf(";") = -1 Then
                        ' The result is cached in the Shared field, so the first INSERT of the
                        ' process does the lookup and later ones reuse the Boolean. The config
                        ' file check only runs when the server lookup gives False.
                        If _supportsMutipleStatements Is Nothing Then
                            Dim serverValue As Boolean = False
                            Boolean.TryParse(Convert.ToString(Utility.GetDatabaseValue("SHOW VARIABLES LIKE 'character_set_server'", "Value")), serverValue)
                            _supportsMutipleStatements = serverValue

                            If Not CBool(_supportsMutipleStatements) Then
                                Dim path As String = GetDatabaseConfigPath()
                                ' In a web environment the Keys folder path replaces the default.
                                ' A failed MapPath leaves the path from GetDatabaseConfigPath in
                                ' place.
                                If Utility.IsWebEnvironment() Then
                                    Try
                                        path = System.Web.HttpContext.Current.Server.MapPath("~/Keys/" & "ZaltatecNetwork.config")
                                    Catch
                                    End Try
                                End If

                                If File.Exists(path) Then
                                    _supportsMutipleStatements = True
                                End If
                            End If
                        End If
                        If Not CBool(_supportsMutipleStatements) Then
                            sql &= ";"
                        End If
                    End If

                    ' If the text with the added semicolon fails, the original text is run once
                    ' more. A failure of that second run, or of unmodified text, goes on to the
                    ' outer retry handler.
                    Try
                        Return MyBase.Execute(sql)
                    Catch e As Exception
                        If sqlLocal <> sql Then
                            Return MyBase.Execute(sqlLocal)
                        Else
                            Throw e
                        End If
                    End Try

                Catch ex As Exception
                    ' IsConnected is checked after the failure, so an error on a connection that
                    ' is still up ends the loop at once, and only a dropped connection earns
                    ' another attempt.
                    If i = maxRetries OrElse IsConnected() Then
                        Throw ex
                    End If
                    LogManager.WriteError(ex)
                    System.Threading.Thread.Sleep(1000)
                Finally
                    _isImportingDb = False
                End Try
            Next
        End If
    End Function


    ''' <summary>
    ''' Empty or whitespace-only text returns 0 without touching any connection.
    ''' </summary>
    Public Overrides Function ExecuteNonQuery(ByVal sql As String) As Integer
        If String.IsNullOrEmpty(sql.Trim()) Then
            Return 0
        End If

        'Replicate any statement against the db replicational server
        If DisableReplication = False AndAlso IsReplicationConnection = False Then
            Dim config As String = GetDatabaseConfigPath()
            If Utility.IsWebEnvironment() Then
                Try
                    config = System.Web.HttpContext.Current.Server.MapPath("~/Keys/" & "ZaltatecNetwork.config")
                Catch
                End Try
            End If
            If File.Exists(config) Then
                If _replicationConnection Is Nothing Then
                    Dim xml As New XmlField
                    xml.LoadFromFile(config)

                    _replicationConnection = New MySqlManager
                    _replicationConnection.ParentConnection = Me
                    _replicationConnection.AutoDisconnect = AutoDisconnect
                    Dim connectionString As String = CStr(xml("DatabaseConnectionString"))
                    ' The connection string in the config file is decrypted only when its
                    ' DatabaseUsesEncryption entry is true.
                    If CBool(xml("DatabaseUsesEncryption")) Then
                        connectionString = SolneZa.SDK.Security.Encryption.DecryptString128Bit(connectionString)
                    End If
                    _replicationConnection.Connect(connectionString)
                End If
                Return _replicationConnection.ExecuteNonQuery(sql)
            End If
        End If
        Return MyBase.ExecuteNonQuery(sql)
    End Function

    ''' <summary>
    ''' The replication child is closed only if the base Disconnect actually cleared Connection, so
    ''' both connections end up in the same state.
    ''' </summary>
    Public Overrides Sub Disconnect()
        MyBase.Disconnect()
        If _replicationConnection IsNot Nothing AndAlso Connection Is Nothing Then
            _replicationConnection.Disconnect()
        End If
    End Sub

    ''' <summary>
    ''' Master web service mode reports connected whenever a Connection object exists. A web
    ''' environment checks only the state flag, while other hosts also need a successful Ping round
    ''' trip.
    ''' </summary>
    Public Overrides Function IsConnected() As Boolean
        If Connection Is Nothing Then
            Return False
        End If

        If UseMasterWebService Then
            Return True
        End If

        Dim sqlConnection = CType(Connection, MySqlConnection)
        If Utility.IsWebEnvironment() Then
            Return sqlConnection.State = ConnectionState.Open
        End If

        Return (sqlConnection.State = ConnectionState.Open AndAlso sqlConnection.Ping())
    End Function

    ''' <summary>
    ''' Builds a connection from the DatabaseConnectionString setting, decrypting it when
    ''' DatabaseUsesEncryption is set and true. The thread culture is switched to invariant while
    ''' the string is parsed and the connection opens, and the Finally block restores it.
    ''' </summary>
    Private Function CreatePooledConnection() As MySqlConnection
        Dim originalCulture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
        Dim connection As New MySqlConnection()
        Try
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture
            If String.IsNullOrEmpty(Utility.AppSettings.Get("DatabaseUsesEncryption")) OrElse Not CBool(Utility.AppSettings.Get("DatabaseUsesEncryption")) Then
                connection.ConnectionString = Utility.AppSettings.Get("DatabaseConnectionString")
            Else
                connection.ConnectionString = SolneZa.SDK.Security.Encryption.DecryptString128Bit(Utility.AppSettings.Get("DatabaseConnectionString"))
            End If
            Dim Builder = New MySqlConnectionStringBuilder(connection.ConnectionString)
            ' A 120-second ConnectionLifetime is added only when neither spelling of the key is
            ' already present, so an explicit value in the settings wins.
            If connection.ConnectionString.IndexOf("ConnectionLifetime", StringComparison.InvariantCultureIgnoreCase) = -1 AndAlso connection.ConnectionString.IndexOf("Connection Lifetime", StringComparison.InvariantCultureIgnoreCase) = -1 Then
                Builder.ConnectionLifetime = 120
            End If
            ' ValidateConnection is switched on unless pooling is turned off in the string.
            If connection.ConnectionString.IndexOf("pooling=false", StringComparison.InvariantCultureIgnoreCase) = -1 Then
                Builder.ValidateConnection = True
            End If
            connection.ConnectionString = Builder.ConnectionString
            WriteSqlDebugMessage($"Connected by pooled connection, Host: {Builder.Host}")
            connection.Unicode = True
            connection.LocalFailover = True

            ' In master web service mode the connection is returned without being opened.
            If Not UseMasterWebService Then
                Dim maxRetries As Integer = 10
                For i As Integer = 1 To maxRetries
                    Try
                        connection.Open()
                        Exit For
                    Catch ex As Exception
                        ' On the last of 10 attempts, when
                        ' TerminateDatabaseServerOnConnectionFailure is a positive number, Unix
                        ' hosts get a mysql service restart. Windows hosts get the marker batch
                        ' file deleted and recreated empty after a one-second pause.
                        If i = maxRetries AndAlso Not String.IsNullOrEmpty(Utility.AppSettings("TerminateDatabaseServerOnConnectionFailure")) AndAlso CInt(Utility.AppSettings("TerminateDatabaseServerOnConnectionFailure")) > 0 Then
                            LogManager.WriteError(New Exception($"Failed to connect after {maxRetries} tries terminating database server"))
                            If Environment.OSVersion.Platform = PlatformID.Unix Then
                                Process.Start("/usr/bin/service", "mysql restart")
                            Else
                                If File.Exists("C:\SolneZa-RestartMySql.bat") Then
                                    File.Delete("C:\SolneZa-RestartMySql.bat")
                                End If

                                System.Threading.Thread.Sleep(1000)
                                File.CreateText("C:\SolneZa-RestartMySql.bat").Close()
                            End If
                        ElseIf ex.Message.IndexOf("Internal assertion") <> -1 Then
                            LogManager.WriteError(New Exception("Failed to connect to MySQL Database, Connection Failed. Rebooting...."))

                            If File.Exists("C:\SolneZa-RestartMySql.bat") Then
                                File.Delete("C:\SolneZa-RestartMySql.bat")
                            End If

                            System.Threading.Thread.Sleep(1000)
                            File.CreateText("C:\SolneZa-RestartMySql.bat").Close()
                        End If

                        ' Web environments do not retry: the first failure is thrown. When the
                        ' message contains the host name, that name is replaced by a placeholder
                        ' inside a DatabaseException.
                        If Utility.IsWebEnvironment() Then
                            If Not String.IsNullOrEmpty(connection.Host) AndAlso ex.Message.IndexOf(connection.Host) = -1 Then
                                Throw
                            Else
                                Throw New DatabaseException(ex.Message.Replace(connection.Host, "DATABASE_SHORTCUT"), ex)
                            End If
                        Else
                            If Utility.IsDebugEnabled() And SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows Then
                                LogManager.WriteError(New Exception($"Connection failed, retrying ({i}/{maxRetries}).....", ex))
                                LogManager.Write(Environment.StackTrace, Interfaces.Logging.LogType.Debug)
                            Else
                                LogManager.WriteError(New Exception($"Connection failed, retrying ({i}/{maxRetries}).....", ex))
                            End If

                            ' Outside the web, failed attempts are logged and spaced 2 seconds
                            ' apart, so up to about 18 seconds pass before the tenth failure is
                            ' rethrown.
                            If i = maxRetries Then
                                Throw
                            End If
                            System.Threading.Thread.Sleep(2000)
                        End If
                    End Try
                Next
            End If
            Return connection
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = originalCulture
            ' Runs on the exception path as well, so a connection that never opened is disposed
            ' instead of leaked. A successful open leaves the connection Open, so it is returned
            ' untouched.
            If connection IsNot Nothing AndAlso Not UseMasterWebService AndAlso (connection.State <> ConnectionState.Open) Then
                connection.Dispose()
                connection = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Single attempt with no retries and no default ConnectionLifetime; Connect and its retry loop
    ''' handle failures. Like the pooled version, it restores the culture and disposes an unopened
    ''' connection.
    ''' </summary>
    Private Function CreateConnection(connectionString As String) As MySqlConnection
        Dim originalCulture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
        Dim connection As New MySqlConnection()
        Try
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture

            Dim Builder = New MySqlConnectionStringBuilder(connectionString)
            If connectionString.IndexOf("pooling=false", StringComparison.InvariantCultureIgnoreCase) = -1 Then
                Builder.ValidateConnection = True
            End If
            WriteSqlDebugMessage($"Connected by pooled connection, Host: {Builder.Host}")
            connection.ConnectionString = Builder.ToString
            connection.Unicode = True
            connection.LocalFailover = True
            If Not UseMasterWebService Then
                connection.Open()
            End If
            Return connection
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = originalCulture
            If connection IsNot Nothing AndAlso Not UseMasterWebService AndAlso (connection.State <> ConnectionState.Open) Then
                connection.Dispose()
                connection = Nothing
            End If
        End Try
    End Function

    Protected Overrides Sub Connect()
        'If we disconnect retry 30 times waiting for a connection before failing....
        Dim maxRetries As Integer = 30
        ' During an Execute attempt, Connect makes a single try, because Execute's own loop
        ' already retries up to 30 times.
        If _isImportingDb Then
            maxRetries = 1
        End If
        For i As Integer = 1 To maxRetries
            Try
                ' After a successful Connect(connectionString), every reconnect reuses that
                ' string. Otherwise a pooled connection is built from the settings.
                If Not String.IsNullOrEmpty(_lastConnectionString) Then
                    Connect(_lastConnectionString)
                Else
                    Dim dbConnection As MySqlConnection = CreatePooledConnection()
                    ' A connection that fails Ping is cleared from the pool, so the replacement
                    ' does not receive another stale pooled connection.
                    If Not UseMasterWebService AndAlso Not dbConnection.Ping() Then
                        MySqlConnection.ClearPool(dbConnection)
                        If dbConnection.State <> ConnectionState.Closed Then
                            dbConnection.Close()
                        End If
                        dbConnection.Dispose()
                        dbConnection = Nothing
                        dbConnection = CreatePooledConnection()
                        WriteSqlDebugMessage("Connection not active retrying.....")
                    Else
                        WriteSqlDebugMessage("Connection already active.....")
                    End If
                    Connection = dbConnection
                End If
            Catch ex As Exception
                ' Each failed try is logged and followed by a one-second pause. Only the failure
                ' on the last try is rethrown.
                If i = maxRetries Then
                    Throw ex
                End If
                LogManager.WriteError(ex)
                System.Threading.Thread.Sleep(1000)
                Continue For
            End Try
            Exit For
        Next
    End Sub

    ''' <summary>
    ''' No retries are made here. When it is called from the parameterless Connect, exceptions go to
    ''' that method's loop.
    ''' </summary>
    Public Overrides Sub Connect(connectionString As String)
        Dim dbConnection As MySqlConnection = CreateConnection(connectionString)
        ' If Ping fails, the fallback is the pooled connection from the application settings.
        ' _lastConnectionString still records the string that was passed in.
        If Not UseMasterWebService AndAlso Not dbConnection.Ping() Then
            MySqlConnection.ClearPool(dbConnection)
            If dbConnection.State <> ConnectionState.Closed Then
                dbConnection.Close()
            End If
            dbConnection.Dispose()
            dbConnection = Nothing
            dbConnection = CreatePooledConnection()
            WriteSqlDebugMessage("Connection not active retrying.....")
        Else
            WriteSqlDebugMessage("Connection already active.....")
        End If
        Connection = dbConnection
        _lastConnectionString = connectionString
    End Sub

    Public Overrides Function PrepareSqlValue(ByVal SqlValue As String) As String
        Return Helper.MySqlEscape.Escape(SqlValue)
    End Function

    ''' <summary>
    ''' Only exceptions whose type is exactly MySqlException are checked, not subclasses. For the
    ''' two lost-connection codes the event is flagged and this manager disconnects.
    ''' </summary>
    Private Sub SqlManager_SqlException(e As Interfaces.Database.SqlExceptionArgs) Handles MyBase.SqlException
        If e.Exception.GetType Is GetType(MySqlException) Then
            Dim myEx As MySqlException = CType(e.Exception, MySqlException)
            ' Lost connection
            If myEx.Code = 1053 Or myEx.Code = 2013 Then
                WriteSqlDebugMessage("MySQL:  Connection Lost.")
                e.LostConnection = True
                Me.Disconnect()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A failure to open throws rather than returning False. True requires both a successful open
    ''' and a successful Ping, and the Finally block closes and disposes the connection on every
    ''' path.
    ''' </summary>
    Public Overrides Function TestConnection(ByVal connectionString As String) As Boolean
        Dim originalCulture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
        Dim connection As New MySqlConnection()
        Try
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.InvariantCulture
            connection.ConnectionString = connectionString
            connection.Unicode = True
            connection.LocalFailover = True
            connection.Open()
            If Not connection.Ping() Then
                If connection.State <> ConnectionState.Closed Then
                    connection.Close()
                End If
                connection.Dispose()
                connection = Nothing
                Return False
            Else
                connection.Close()
                connection.Dispose()
                connection = Nothing
                Return True
            End If
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = originalCulture
            If connection IsNot Nothing Then
                If connection.State <> ConnectionState.Closed Then
                    connection.Close()
                End If
                connection.Dispose()
                connection = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Length 0 selects the unsized type, for example String with 0 gives LongText and String with
    ''' 50 gives VarChar(50). Bool, Date, Integer and String are mapped; any other value throws
    ''' NotImplementedException.
    ''' </summary>
    Protected Overrides Function GetColumnDataType(ByVal dataType As Interfaces.Database.ColumnDataType, ByVal length As Int32) As String
        Select Case dataType
            Case Interfaces.Database.ColumnDataType.Bool
                Return "Bool"
            Case Interfaces.Database.ColumnDataType.Date
                Return "DateTime"
            Case Interfaces.Database.ColumnDataType.Integer
                Return If(length = 0, "Int", $"Int({length})")
            Case Interfaces.Database.ColumnDataType.String
                Return If(length = 0, "LongText", $"VarChar({length})")
            Case Else
                Throw New System.NotImplementedException(dataType.ToString())
        End Select
    End Function

    ''' <summary>
    ''' Nothing gives "". Dates are quoted and formatted with the invariant culture. Strings are
    ''' escaped and quoted. Any other value is inserted unquoted, using the invariant culture's
    ''' formatting.
    ''' </summary>
    Protected Overrides Function GetColumnDefaultValue(ByVal dataType As Interfaces.Database.ColumnDataType, ByVal defaultValue As Object) As String
        If defaultValue Is Nothing Then
            Return ""
        ElseIf TypeOf defaultValue Is Date Or TypeOf defaultValue Is DateTime Then
            Return $"{DateTimeStartQuote}{CDate(defaultValue).ToString(DateTimeFormat, System.Globalization.CultureInfo.InvariantCulture.DateTimeFormat)}{DateTimeEndQuote}"
        ElseIf TypeOf defaultValue Is String Then
            Return $"'{PrepareSqlValue(CStr(defaultValue))}'"
        Else
            ' For example, a Boolean True becomes True and a Double 3.5 becomes 3.5, whatever the
            ' thread culture.
            Return Convert.ToString(defaultValue, System.Globalization.CultureInfo.InvariantCulture)
        End If
    End Function

    ''' <summary>
    ''' If no connection is open, this method opens one and keeps AutoDisconnect off so the dump
    ''' runs on a single connection. It then disconnects and restores the previous AutoDisconnect in
    ''' the Finally block.
    ''' </summary>
    Public Overrides Sub DumpDatabase(dumpStats As Boolean, stream As System.IO.Stream)

        Dim disconnectAfterAction As Boolean = False
        Dim previousAutoDisconnect As Boolean = AutoDisconnect
        If Not IsConnected() Then
            Connect()
            AutoDisconnect = False
            disconnectAfterAction = True
        End If

        Try
            DbDump = New MySqlDump(CType(Connection, Devart.Data.MySql.MySqlConnection))
            DbDump.ObjectTypes = CType(80, MySqlDumpObjects)
            DbDump.IncludeDrop = False
            DbDump.IncludeLock = False
            DbDump.IncludeUse = False

            ' With dumpStats False, tables whose names end in _stats are left out unless they also
            ' contain _stats_. For example, page_stats is skipped, while user_stats_daily and
            ' orders are kept. The kept names are joined with semicolons.
            If Not dumpStats Then
                Dim tables = Execute("SHOW TABLES")
                Dim tableString = New StringBuilder
                For Each Row As DataRow In tables.Rows
                    If CStr(Row(0)).IndexOf("_stats_", StringComparison.InvariantCultureIgnoreCase) <> -1 OrElse Not CStr(Row(0)).EndsWith("_stats", StringComparison.InvariantCultureIgnoreCase) Then
                        If tableString.Length > 0 Then tableString.Append(";"c)
                        tableString.Append(Row(0))
                    End If
                Next
                DbDump.Tables = tableString.ToString()
            End If

            DbDump.Backup(stream)

        Finally
            If DbDump IsNot Nothing Then
                DbDump.Dispose()
                DbDump = Nothing
            End If
            If disconnectAfterAction Then
                Disconnect()
                AutoDisconnect = previousAutoDisconnect
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Runs the Emulator.sql script from the database path only when SHOW TABLES returns no rows
    ''' and that file exists. Otherwise nothing changes, and the Finally block still restores the
    ''' connection state after the early Exit Sub.
    ''' </summary>
    Public Overrides Sub ImportDatabaseIfEmpty()

        Dim disconnectAfterAction As Boolean = False
        Dim previousAutoDisconnect As Boolean = AutoDisconnect
        If Not IsConnected() Then
            Connect()
            AutoDisconnect = False
            disconnectAfterAction = True
        End If

        Try
            If Execute("SHOW TABLES").Rows.Count = 0 Then
                Dim filepath = System.IO.Path.Combine(Utility.GetDatabasePath(), "Emulator.sql")
                If File.Exists(filepath) Then
                    Using stream = New System.IO.FileStream(filepath, System.IO.FileMode.Open, System.IO.FileAccess.Read, FileShare.ReadWrite)
                        Using script As New MySqlScript(stream, CType(Connection, MySqlConnection))
                            script.Execute()
                        End Using
                        stream.Close()
                        Exit Sub
                    End Using
                End If
            End If

        Finally
            If disconnectAfterAction Then
                Disconnect()
                AutoDisconnect = previousAutoDisconnect
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the dumpStats overload, this one includes DROP statements, applies no table filter,
    ''' and disposes the dump object with Using instead of keeping it in the DbDump field.
    ''' </summary>
    Public Overloads Sub DumpDatabase(ByVal stream As Stream)
        ' Determine if we need to disconnect after this action or not
        Dim disconnectAfterAction As Boolean = False
        Dim previousAutoDisconnect As Boolean = AutoDisconnect
        If Not IsConnected() Then
            Connect()
            AutoDisconnect = False
            disconnectAfterAction = True
        End If

        Try
            Using db As New MySqlDump(CType(Connection, Devart.Data.MySql.MySqlConnection))
                db.ObjectTypes = CType(80, MySqlDumpObjects)
                db.IncludeDrop = True
                db.IncludeUse = False
                db.Backup(stream)
            End Using

        Finally
            ' See if we need to make sure we are disconnected
            If disconnectAfterAction Then
                Disconnect()
                AutoDisconnect = previousAutoDisconnect
            End If
        End Try

    End Sub

    ''' <summary>
    ''' A file that does not exist is silently ignored. The script runs on the current connection,
    ''' which is opened first if needed and disconnected afterwards.
    ''' </summary>
    Public Sub ImportDatabase(ByVal filename As String)

        ' Determine if we need to disconnect after this action or not
        Dim disconnectAfterAction As Boolean = False
        Dim previousAutoDisconnect As Boolean = AutoDisconnect
        If Not IsConnected() Then
            Connect()
            AutoDisconnect = False
            disconnectAfterAction = True
        End If

        Try
            If File.Exists(filename) Then
                Using stream = New System.IO.FileStream(filename, System.IO.FileMode.Open, System.IO.FileAccess.Read, FileShare.ReadWrite)
                    Using script As New MySqlScript(stream, CType(Connection, MySqlConnection))
                        script.Execute()
                    End Using
                    stream.Close()
                End Using
            End If

        Finally
            ' See if we need to make sure we are disconnected
            If disconnectAfterAction Then
                Disconnect()
                AutoDisconnect = previousAutoDisconnect
            End If
        End Try

    End Sub
    ''' <summary>
    ''' A thread connection returns before _disposed is set, so a later Dispose, once the flag is
    ''' off, still releases everything. The replication child is disposed before this instance's own
    ''' connection.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        ' Make sure we are not a thread connection.
        ' If we are, return early.

        If IsThreadConnection Then
            Return
        End If

        If Not _disposed Then
            If disposing Then
                ' Dispose of disposable objects
                If _replicationConnection IsNot Nothing Then
                    _replicationConnection.Dispose()
                    _replicationConnection = Nothing
                End If
                If Connection IsNot Nothing Then
                    If Connection.State <> ConnectionState.Closed Then
                        Connection.Close()
                    End If

                    Connection.Dispose()
                    Connection = Nothing
                End If
            End If

        End If
        ' Set even when disposing is False, so a later call with disposing True releases nothing.
        _disposed = True

    End Sub

    ''' <summary>
    ''' Behaves the same as ImportDatabase: a missing file does nothing, and the connection is
    ''' opened on demand and closed again when done.
    ''' </summary>
    Public Overrides Sub ExecuteScriptFile(file As String)
        ' Determine if we need to disconnect after this action or not
        Dim disconnectAfterAction As Boolean = False
        Dim previousAutoDisconnect As Boolean = AutoDisconnect
        If Not IsConnected() Then
            Connect()
            AutoDisconnect = False
            disconnectAfterAction = True
        End If

        Try
            If System.IO.File.Exists(file) Then
                Using stream = New System.IO.FileStream(file, System.IO.FileMode.Open, System.IO.FileAccess.Read, FileShare.ReadWrite)
                    Using script As New MySqlScript(stream, CType(Connection, MySqlConnection))
                        script.Execute()
                    End Using
                    stream.Close()
                End Using
            End If

        Finally
            ' See if we need to make sure we are disconnected
            If disconnectAfterAction Then
                Disconnect()
                AutoDisconnect = previousAutoDisconnect
            End If
        End Try

    End Sub
End Class
