' Implements the MySQL flavour of the shared database manager on top of MySql.Data. It supplies
' MySQL DDL templates and type names, opens and checks connections, and escapes values and column
' names. Connect stores the opened connection in the inherited connection field, which every other
' member uses. Non-queries can be diverted to a second manager built from ReplicationConfig.xml;
' that manager points back through ParentConnection, so it runs statements itself instead of
' diverting them again.
Option Strict On
Option Explicit On

Imports System
Imports SolneZa.Helper
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Security
Imports SolneZa.Interfaces
Imports MySql.Data.MySqlClient
Imports System.Text
Imports System.Web
Imports System.IO
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Threading

Public Class MySqlConnectorManager
    Inherits DatabaseManager

    ''' <summary>
    ''' Fills the inherited SQL templates with MySQL syntax. The braces are String.Format slots; in
    ''' CREATE TABLE, for example, {0} is the table and {1} the column list, and names are wrapped
    ''' in backquotes.
    ''' </summary>
    Public Sub New()
        SqlCreateTableSyntax =
            "CREATE TABLE {0} ({1}) ENGINE = {2} CHARACTER SET {3} COLLATE {4};"

        SqlNormalColumnFormat = "`{0}` {1} {2} {3} {4}"
        SqlNormalColumnNoDefaultFormat = "`{0}` {1} {2} {3}"
        SqlPrimaryColumnFormat = "`{0}` {1} {2} AUTO_INCREMENT PRIMARY KEY {3}"
        SqlAddColumnFormat = "ALTER TABLE `{0}` ADD `{1}` {2} {3} {4}"
        SqlModifyColumnFormat = "ALTER TABLE `{0}` CHANGE `{1}` `{2}` {3} {4} {5}"
        SqlModifyColumnNoDefaultFormat = "ALTER TABLE `{0}` CHANGE `{1}` `{2}` {3} {4}"
    End Sub

    Public Sub New(ByVal AutoDisconnect As Boolean)
        Me.New()
        Me.AutoDisconnect = AutoDisconnect
    End Sub

    ''' <summary>
    ''' Remembered by Connect(String), so that a later parameterless Connect reopens with the same
    ''' string instead of reading the application settings.
    ''' </summary>
    Private _connectionString As String = Nothing

    ''' <summary>
    ''' Total row count of the last virtual-mode SELECT as reported by FOUND_ROWS, ignoring the
    ''' LIMIT that was appended.
    ''' </summary>
    Private _virtualRowsFound As ULong
    Private _replicationConnection As MySqlConnectorManager
    ''' <summary>
    ''' Set only on a replication manager. Its presence is what IsReplicationConnection tests, and
    ''' that stops the replication manager from diverting statements again.
    ''' </summary>
    Private _parentConnection As MySqlConnectorManager

    Protected Overrides ReadOnly Property IsReplicationConnection As Boolean
        Get
            Return _parentConnection IsNot Nothing
        End Get
    End Property

    Public Property ParentConnection As MySqlConnectorManager
        Set(value As MySqlConnectorManager)
            _parentConnection = value
        End Set
        Get
            Return _parentConnection
        End Get
    End Property

    ''' <summary>
    ''' Kept in step with the parent. Setting it writes both managers, and reading it on a
    ''' replication manager returns the parent's value, so Dispose treats the two alike.
    ''' </summary>
    Public Overrides Property IsThreadConnection As Boolean
        Set(value As Boolean)
            If _parentConnection IsNot Nothing Then _parentConnection.IsThreadConnection = value
            MyBase.IsThreadConnection = value
        End Set
        Get
            Return If(Me._parentConnection IsNot Nothing, _parentConnection.IsThreadConnection,
                      MyBase.IsThreadConnection)
        End Get
    End Property

    Public Overrides ReadOnly Property DatabaseEngineName As String
        Get
            Return "Devart MySQL Connector"
        End Get
    End Property

    Public Overrides ReadOnly Property DatabaseEngineId As String
        Get
            Return "DEVMYSQL"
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

    Public Overrides ReadOnly Property StringAddFormat As String
        Get
            Return "CONCAT(""{0}"", ""{1}"")"
        End Get
    End Property

    Public Overrides ReadOnly Property SupportsRemoteConnection As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Runs SHOW TABLES on every read, so the result reflects the database at that moment; an empty
    ''' database gives zero rows.
    ''' </summary>
    Public Overrides ReadOnly Property Tables As DataTable
        Get
            Return Execute("SHOW TABLES")
        End Get
    End Property

    Public Overrides ReadOnly Property InsertIgnorePrefix As String
        Get
            Return "INSERT IGNORE"
        End Get
    End Property

    Public Overrides ReadOnly Property SupportsInsertIgnore As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property IsSecure As Boolean
        Get
            ' Reads the account list from mysql.user, which needs rights to that system table.
            ' Only the first row's PASSWORD decides the result, and a result with no rows gives
            ' False.
            Dim puserTable As DataTable = Execute("SELECT USER, PASSWORD from mysql.user;")
            If puserTable.Rows.Count = 0 Then
                Return False
            Else
                Return Not String.IsNullOrEmpty(CStr(puserTable.Rows(0)("PASSWORD")))
            End If
        End Get
    End Property

    ''' <summary>
    ''' The query is rewritten only in virtual mode and only when it begins with SELECT; every other
    ''' statement goes to the base Execute unchanged.
    ''' </summary>
    Public Overrides Function Execute(ByVal sql As String) As DataTable
        ' fix the virtual row count
        If VirtualMode And sql.StartsWith("SELECT ", StringComparison.OrdinalIgnoreCase) Then
            ' add the SQL_CALC_FOUND_ROWS directive after the SELECT
            Dim sqlExt As New StringBuilder(sql)
            ' Index 6 is just past SELECT. For SELECT * FROM t with offset 20 and count 10, the
            ' text becomes SELECT SQL_CALC_FOUND_ROWS  * FROM t LIMIT 20, 10, so the caller's SQL
            ' must end where a LIMIT clause can follow.
            sqlExt.Insert(6, " SQL_CALC_FOUND_ROWS ")
            ' add the limit statement
            sqlExt.AppendFormat(" LIMIT {0}, {1}", VirtualRowOffset, VirtualRowCount)

            ' execute the query
            Dim result As DataTable = MyBase.Execute(sqlExt.ToString())

            ' find the total number of rows before the LIMIT was set
            ' MySQL does not return much information about the SQL_CALC_FOUND_ROWS, so we need to do it afterwards
            Dim sqlHolder As String = LastSQLCommand
            ' FOUND_ROWS has to run right after the limited query, on the same connection, to
            ' report the count without the LIMIT.
            _virtualRowsFound = CULng(MyBase.Execute("SELECT FOUND_ROWS()").Rows(0)(0))
            ' Puts the caller's query back as the last SQL, so that LastSQLCommand does not report
            ' the helper FOUND_ROWS query.
            SetLastSql(sqlHolder)

            Return result

        End If

        Return MyBase.Execute(sql)
    End Function


    Public Overrides Function ExecuteNonQuery(ByVal sql As String) As Integer
        ' Statements are diverted only when replication is enabled and this manager is not itself
        ' the replication copy, so they are passed on at most one level.
        If DisableReplication = False AndAlso Me.IsReplicationConnection = False Then
            ' A relative name is resolved against the process's current directory unless the web
            ' path below replaces it.
            Dim rplConfigFile As String = "ReplicationConfig.xml"

            If SolneZa.SDK.Utility.IsWebEnvironment() Or SolneZa.SDK.Utility.IsWebEnvironment() Then
                Try
                    ' In a web host the file is looked for in the site's bin folder; if mapping
                    ' fails, for example with no HTTP context, the relative name stays.
                    rplConfigFile = HttpContext.Current.Server.MapPath("~/bin/ReplicationConfig.xml")
                Catch
                End Try
            End If

            ' The file's existence is checked on every call, but its contents are read only when
            ' the replication manager is first created.
            If File.Exists(rplConfigFile) Then
                If _replicationConnection Is Nothing Then
                    Dim xmlData As New XmlField()
                    xmlData.LoadFromFile(rplConfigFile)

                    _replicationConnection = New MySqlConnectorManager()
                    ' Setting the parent makes the new manager a replication connection, so its
                    ' own ExecuteNonQuery takes the base path instead of coming back here.
                    _replicationConnection.ParentConnection = Me
                    _replicationConnection.AutoDisconnect = AutoDisconnect

                    Dim cs As String = CStr(xmlData("ConnectionString"))

                    ' IsEncrypted in the file must convert to Boolean; when it is true, the stored
                    ' connection string is decrypted before use.
                    If CBool(xmlData("IsEncrypted")) Then
                        cs = Encryption.DecryptString128Bit(cs)
                    End If
                    _replicationConnection.Connect(cs)

                End If


                ' While the file exists, the statement runs only on the replication manager and
                ' not on this manager's own connection.
                Return _replicationConnection.ExecuteNonQuery(sql)

            End If
        End If

        Return MyBase.ExecuteNonQuery(sql)

    End Function

    Public Overrides Sub Disconnect()
        MyBase.Disconnect()
        ' The replication manager is closed as well, but only when the base Disconnect has left
        ' this manager without a connection.
        If _replicationConnection IsNot Nothing AndAlso connection Is Nothing Then _replicationConnection.Disconnect()
    End Sub

    Public Overrides Function IsConnected() As Boolean
        If connection Is Nothing Then Return False
        ' In master web service mode no connection is opened, so having a connection object is
        ' enough to count as connected.
        If UseMasterWebService Then Return True
        Dim conn As MySqlConnection = CType(connection, MySqlConnection)
        ' Ping makes a round trip to the server, so a pooled connection whose server link has
        ' dropped reports False even while State says Open.
        Return (conn.State = ConnectionState.Open AndAlso conn.Ping())
    End Function

    ''' <summary>
    ''' Builds the connection from the ConnectionString application setting, decrypting it when the
    ''' IsEncrypted setting is true, and fills in defaults that the string lacks.
    ''' </summary>
    Private Function OpenConnection() As MySqlConnection
        Dim ci As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture

        Dim mysqlConn As New MySqlConnection

        Try
            ' The invariant culture is in force while the connection string is parsed and the
            ' connection is opened; Finally puts the caller's culture back.
            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture

            If String.IsNullOrEmpty(SolneZa.SDK.Utility.AppSettings.Get("IsEncrypted")) OrElse
               Not CBool(SolneZa.SDK.Utility.AppSettings.Get("IsEncrypted")) Then
                mysqlConn.ConnectionString = SolneZa.SDK.Utility.AppSettings.Get("ConnectionString")
            Else
                mysqlConn.ConnectionString =
                    Encryption.DecryptString128Bit(SolneZa.SDK.Utility.AppSettings.Get("ConnectionString"))
            End If

            Dim connStrBuild As New MySqlConnectionStringBuilder(mysqlConn.ConnectionString)

            ' Both spellings are searched for in the original string. For Server=h;Uid=u neither
            ' is found, so the built string gets a connection lifetime of 120 and, below,
            ' character set utf8.
            If mysqlConn.ConnectionString.IndexOf("Connection Lifetime",
                                                  StringComparison.InvariantCultureIgnoreCase) = -1 AndAlso
               mysqlConn.ConnectionString.IndexOf("ConnectionLifetime",
                                                  StringComparison.InvariantCultureIgnoreCase) = -1 Then
                connStrBuild.ConnectionLifeTime = 120
            End If

            ' add character set.
            If mysqlConn.ConnectionString.IndexOf("character set", StringComparison.InvariantCultureIgnoreCase) =
               -1 And
               mysqlConn.ConnectionString.IndexOf("charset", StringComparison.InvariantCultureIgnoreCase) = -1 Then
                connStrBuild.CharacterSet = "utf8"
            End If

            mysqlConn.ConnectionString = connStrBuild.ConnectionString

            If Not UseMasterWebService Then
                mysqlConn.Open()
            End If

            Return mysqlConn
        Finally
            Thread.CurrentThread.CurrentCulture = ci
            ' This also runs after Return, but the check disposes only a connection that did not
            ' open, as when Open throws; the exception still leaves the method.
            If mysqlConn IsNot Nothing AndAlso Not UseMasterWebService AndAlso mysqlConn.State <> ConnectionState.Open Then
                mysqlConn.Dispose()
                mysqlConn = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Works like the parameterless version but takes the string as given, with no lifetime or
    ''' character set defaults; the builder still parses the string, so an invalid key fails here.
    ''' </summary>
    Private Function OpenConnection(ByVal connectionstring As String) As MySqlConnection
        Dim ci As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture

        Dim mysqlConn As New MySqlConnection
        Try

            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture

            Dim connStrBuild As New MySqlConnectionStringBuilder(connectionstring)
            mysqlConn.ConnectionString = connStrBuild.ToString

            If Not UseMasterWebService Then
                mysqlConn.Open()
            End If

            Return mysqlConn

        Finally
            Thread.CurrentThread.CurrentCulture = ci
            If mysqlConn IsNot Nothing AndAlso Not UseMasterWebService AndAlso mysqlConn.State <> ConnectionState.Open Then
                mysqlConn.Dispose()
                mysqlConn = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' A string stored by an earlier Connect(String) takes precedence over the application
    ''' settings.
    ''' </summary>
    Protected Overrides Sub Connect()
        If Not String.IsNullOrEmpty(_connectionString) Then
            Connect(_connectionString)
            Exit Sub
        End If

        Dim mySqlConn As MySqlConnection = OpenConnection()

        ' A failed ping is treated as a stale pooled connection. The pool is cleared so that the
        ' next open makes a new physical connection, and one more attempt is made without pinging
        ' again.
        If Not UseMasterWebService AndAlso Not mySqlConn.Ping() Then
            MySqlConnection.ClearPool(mySqlConn)
            If mySqlConn.State <> ConnectionState.Closed Then
                mySqlConn.Close()
            End If
            mySqlConn.Dispose()
            mySqlConn = Nothing
            mySqlConn = OpenConnection()
            WriteSqlDebugMessage(
                "WARNING: This connection ended up returning a connection with a state of closed or broken. Opening a new connection..."
                )
        Else
            WriteSqlDebugMessage("Connection opened.")
        End If
        connection = mySqlConn
    End Sub

    ''' <summary>
    ''' Follows the same open, ping and retry sequence as the parameterless Connect. The string is
    ''' stored only after a connection has been obtained, so a failing open leaves the previous
    ''' string in place.
    ''' </summary>
    Public Overrides Sub Connect(ByVal connectionString As String)
        Dim mySqlConn As MySqlConnection = OpenConnection(connectionString)

        If Not UseMasterWebService AndAlso Not mySqlConn.Ping() Then
            MySqlConnection.ClearPool(mySqlConn)
            If mySqlConn.State <> ConnectionState.Closed Then
                mySqlConn.Close()
            End If
            mySqlConn.Dispose()
            mySqlConn = Nothing
            mySqlConn = OpenConnection(connectionString)
            WriteSqlDebugMessage(
                "WARNING: This connection ended up returning a connection with a state of closed or broken. Opening a new connection..."
                )
        Else
            WriteSqlDebugMessage("Connection opened.")
        End If
        connection = mySqlConn
        _connectionString = connectionString
    End Sub

    Public Overrides Function PrepareSqlValue(ByVal SqlValue As String) As String
        Return MySqlEscape.Escape(SqlValue)
    End Function

    ''' <summary>
    ''' MySQL reserves words that objects use as column names (KEY in xpermissions), so a plain
    ''' column name is written in backquotes; qualified names, "*" and expressions stay as given.
    ''' </summary>
    Protected Overrides Function QuoteColumnName(ByVal columnName As String) As String
        ' For example, KEY becomes `KEY`, while t.KEY, * and COUNT(*) fail the pattern and pass
        ' through unchanged; Nothing is returned as it is.
        If columnName Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(columnName, "^[A-Za-z_][A-Za-z0-9_]*$") Then Return columnName
        Return "`" & columnName & "`"
    End Function

    Private Sub MySqlSqlException(ByVal e As SqlExceptionArgs) Handles MyBase.SqlException
        If e.Exception.GetType Is GetType(MySqlException) Then
            Dim sqlEx As MySqlException = CType(e.Exception, MySqlException)

            ' These two server error numbers, and an error without a number that has closed the
            ' connection (how MySql.Data reports a connection dropped during a command), are
            ' treated as a lost connection. The caller is told through LostConnection, and this
            ' manager disconnects.
            If sqlEx.Number = 1053 Or sqlEx.Number = 2013 Or (sqlEx.Number = 0 AndAlso connection.State <> ConnectionState.Open) Then
                WriteSqlDebugMessage("The connection was lost while executing a SQL command, disconnecting...")
                e.LostConnection = True
                Me.Disconnect()

                ' active connection has dropped or the database has started without starting MySQL. just disconnect and continue.
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a throwaway connection with the string exactly as given. It returns False only when
    ''' Open succeeds but Ping fails; an exception from Open is not caught and reaches the caller
    ''' after Finally restores the culture.
    ''' </summary>
    Public Overrides Function TestConnection(ByVal connectionString As String) As Boolean

        Dim ci As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture

        Dim mysqlConn As New MySqlConnection
        Try

            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture

            mysqlConn.ConnectionString = connectionString
            mysqlConn.Open()
            If Not mysqlConn.Ping() Then
                If mysqlConn.State <> ConnectionState.Closed Then
                    mysqlConn.Close()
                End If
                mysqlConn.Dispose()
                mysqlConn = Nothing
                Return False
            End If
            mysqlConn.Close()
            mysqlConn.Dispose()
            mysqlConn = Nothing
            Return True

        Finally
            Thread.CurrentThread.CurrentCulture = ci
            If mysqlConn IsNot Nothing Then
                If mysqlConn.State <> ConnectionState.Closed Then
                    mysqlConn.Close()
                End If
                mysqlConn.Dispose()
                mysqlConn = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Length 0 selects the unbounded MySQL type: String with length 0 gives TEXT and with 255
    ''' gives VARCHAR(255). Any column type not listed throws NotImplementedException.
    ''' </summary>
    Protected Overrides Function GetColumnDataType(ByVal dataType As ColumnDataType, ByVal length As Integer) _
        As String
        Select Case dataType
            Case ColumnDataType.Date
                Return "DATETIME"
            Case ColumnDataType.rtLongBinary
                Return "LONGBLOB"
            Case ColumnDataType.String
                If length = 0 Then
                    Return "TEXT"
                Else
                    Return String.Format("VARCHAR({0})", length)
                End If
            Case ColumnDataType.rtVarBinary
                If length = 0 Then
                    Return "BLOB"
                Else
                    Return String.Format("VARBINARY({0})", length)
                End If
            Case Else
                Throw New NotImplementedException(dataType.ToString())
        End Select
    End Function

    ''' <summary>
    ''' Nothing becomes the SQL keyword NULL. Dates are written with the inherited DateTimeFormat in
    ''' the invariant culture, between the inherited quote strings. Any other value is its ToString
    ''' inside single quotes, so 5 gives '5'.
    ''' </summary>
    Protected Overrides Function GetColumnDefaultValue(ByVal dataType As ColumnDataType,
                                                       ByVal defaultValue As Object) As String
        If defaultValue Is Nothing Then
            Return "NULL"
        ElseIf TypeOf defaultValue Is Date Or TypeOf defaultValue Is DateTime Then
            Return String.Format("{0}{1}{2}", DateTimeStartQuote,
                                 CDate(defaultValue).ToString(DateTimeFormat,
                                                              System.Globalization.CultureInfo.InvariantCulture.
                                                                  DateTimeFormat), DateTimeEndQuote)
        Else
            Return String.Format("'{0}'", defaultValue)
        End If
    End Function

    Public Overrides Sub DumpDatabase(ByVal dumpStats As Boolean, ByVal stream As Stream)
        Throw New NotImplementedException("DumpDatabase is not supported in the MySql Devart data provider.")
    End Sub


    ''' <summary>
    ''' Loads Emulator.sql from the database path when the database has no tables.
    ''' </summary>
    Public Overrides Sub ImportDatabaseIfEmpty()
        ' ExecuteScriptFile ignores a missing Emulator.sql, so an empty database with no script
        ' file stays empty.
        If Tables.Rows.Count = 0 Then ExecuteScriptFile(Path.Combine(SolneZa.SDK.Utility.GetDatabasePath(), "Emulator.sql"))
    End Sub

    ''' <summary>
    ''' Set after the first Dispose call on a manager that is not a thread connection, so later
    ''' calls do nothing.
    ''' </summary>
    Private _disposed As Boolean = False


    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A thread connection is never closed here, and the flag stays unset, so a later Dispose
        ' after IsThreadConnection turns false can still close it.
        If Not IsThreadConnection Then
            If Not _disposed Then
                If disposing AndAlso connection IsNot Nothing Then
                    If connection.State <> ConnectionState.Closed Then
                        connection.Close()
                    End If

                    connection.Dispose()
                    connection = Nothing
                End If
            End If
            _disposed = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the statements of a script file on this manager's connection; a missing file is
    ''' ignored.
    ''' </summary>
    Public Overrides Sub ExecuteScriptFile(ByVal file As String)
        If Not System.IO.File.Exists(file) Then Return
        ' Connects only when not already connected, and disconnects in Finally only in that case,
        ' so a caller's open connection stays open after the script, even when the script fails.
        Dim disconnectAfterAction As Boolean = Not IsConnected()
        If disconnectAfterAction Then Connect()
        Try
            ' MySqlScript runs the file's whole text as a sequence of statements on the typed
            ' connection.
            Call New MySqlScript(CType(connection, MySqlConnection), System.IO.File.ReadAllText(file)).Execute()
        Finally
            If disconnectAfterAction Then Disconnect()
        End Try
    End Sub
End Class
