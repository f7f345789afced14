' Implements the SDK's DatabaseManager for SQLite. It supplies the engine names, SQL fragments and
' format strings that the base class uses to build statements, and overrides connecting, table
' creation, column typing and database dumping. The parameterless Connect reuses the last
' connection string that Connect(string) accepted; otherwise it reads the string from app settings
' and decrypts it first when the IsEncrypted setting is true. CreateTable and DumpDatabase connect
' on demand and disconnect only when they opened the connection themselves. The transaction hooks
' are empty, so the base class's transaction calls have no effect on this engine.
Imports System.IO
Imports System.Data.SQLite
Imports System.Text
Imports System.Threading
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Utility
Imports System.Globalization

Public Class SqLiteManager
    Inherits DatabaseManager

    ''' <summary>
    ''' Last connection string that Connect(string) opened successfully; once set, the parameterless
    ''' Connect uses it instead of app settings.
    ''' </summary>
    Private m_ConnectionString As String = Nothing
    ''' <summary>
    ''' Backing value for VirtualRowsFound; only Execute writes it, setting it to 0 after each
    ''' virtual-mode SELECT.
    ''' </summary>
    Private m_VirtualRowsFound As UInt64
    ''' <summary>
    ''' Set by Dispose so the connection is closed and released at most once; it is never set for
    ''' thread connections.
    ''' </summary>
    Private disposed As Boolean = False

    ''' <summary>
    ''' In these formats, as CreateTable fills them, {0} is the column name, {1} the type from
    ''' GetColumnDataType and {2} the NOT NULL/DEFAULT clause from GetColumnDefaultValue.
    ''' </summary>
    Sub New()
        SqlNormalColumnFormat = "[{0}] {1} {2}"
        SqlAddColumnFormat = "ALTER TABLE [{0}] ADD [{1}] {2} {3}"
    End Sub

    Sub New(AutoDisconnect As Boolean)
        Me.New()
        Me.AutoDisconnect = AutoDisconnect
    End Sub

    Public Overrides ReadOnly Property DatabaseEngineName As String
        Get
            Return "SQLite"
        End Get
    End Property

    Public Overrides ReadOnly Property DatabaseEngineId As String
        Get
            Return "SQLite"
        End Get
    End Property

    Public Overrides ReadOnly Property VirtualRowsFound As UInt64
        Get
            Return m_VirtualRowsFound
        End Get
    End Property

    ''' <summary>
    ''' SQLite joins strings with ||, and {1} is placed inside single quotes, so {0}=Name and {1}=x
    ''' give: Name || 'x'.
    ''' </summary>
    Public Overrides ReadOnly Property StringAddFormat As String
        Get
            Return "{0} || '{1}'"
        End Get
    End Property

    Public Overrides ReadOnly Property SupportsRemoteConnection() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property Tables As DataTable
        Get
            ' Goes through Execute and starts with SELECT, so in virtual mode this list is paged
            ' by the same LIMIT clause.
            Return Execute("SELECT ""tbl_name"" FROM sqlite_master WHERE ""type"" = 'table' Order by ""tbl_name""")
        End Get
    End Property

    Public Overrides ReadOnly Property InsertIgnorePrefix As String
        Get
            ' INSERT OR IGNORE makes SQLite skip a row that would break a unique or primary key
            ' constraint instead of failing the statement.
            Return "INSERT OR IGNORE"
        End Get
    End Property

    Public Overrides ReadOnly Property SupportsInsertIgnore As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property IsSecure As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Function Execute(sql As String) As DataTable
        ' The prefix test ignores case but needs "select " at the very start, so leading
        ' whitespace or other statement forms run unpaged.
        If Me.VirtualMode And sql.StartsWith("select ", StringComparison.OrdinalIgnoreCase) Then
            Dim builder As New StringBuilder(sql)
            ' Uses SQLite's LIMIT offset, count form: offset 20 and count 10 give " LIMIT 20, 10",
            ' which skips 20 rows and returns the next 10.
            builder.AppendFormat(" LIMIT {0}, {1}", VirtualRowOffset, VirtualRowCount)

            Dim result As DataTable = MyBase.Execute(builder.ToString())
            m_VirtualRowsFound = 0

            Return result
        End If

        Return MyBase.Execute(sql)
    End Function

#Region "Transaction Functions"
    ''' <summary>
    ''' These hooks do nothing, so each statement runs in SQLite's own autocommit mode.
    ''' </summary>
    Protected Overrides Sub BeginTransaction()
    End Sub

    Protected Overrides Sub CommitTransaction()
    End Sub

    Protected Overrides Sub RollbackTransaction()
    End Sub
#End Region

    Protected Overrides Sub Connect()
        ' Check to see if we manually connected
        If Not String.IsNullOrEmpty(m_ConnectionString) Then
            Connect(m_ConnectionString)
            Return
        End If

        ' Determine the connection string.
        If String.IsNullOrEmpty(AppSettings.Get(DatabaseSettingName.IsEncrypted)) OrElse Not CBool(AppSettings.Get(DatabaseSettingName.IsEncrypted)) Then
            Connect(AppSettings.Get(DatabaseSettingName.ConnectionString))
        Else
            Connect(Global.SolneZa.SDK.Security.Encryption.DecryptString128Bit(AppSettings.Get(DatabaseSettingName.ConnectionString)))
        End If
    End Sub

    Public Overloads Overrides Sub Connect(connectionString As String)
        Dim connection As SQLiteConnection = New SQLiteConnection()

        Try
            Dim builder As New SQLiteConnectionStringBuilder(connectionString)
            ' Synchronous mode is forced off only when the caller's string has no "Version=" key;
            ' otherwise the builder keeps what the string gives.
            If connectionString.IndexOf("Version=", StringComparison.InvariantCultureIgnoreCase) = -1 Then
                builder.SyncMode = SynchronizationModes.Off
            End If

            connection.ConnectionString = builder.ToString()
            ' Assigned before opening because IsConnected checks the base Connection property;
            ' with UseMasterWebService the connection is stored but not opened here.
            Me.Connection = connection
            If Not Me.UseMasterWebService Then
                'Must open to test connection string
                Me.Connection.Open()
            End If
            If Not IsConnected() Then
                connection.Dispose()
                connection = Nothing
                Throw New Exception("Unable to connect to database")
            End If
            ' Stored only after the connection check passes, so a string that failed is never
            ' reused by the parameterless Connect.
            Me.m_ConnectionString = connectionString
        Finally
            ' Runs on every exit: if Open threw, the unopened connection object is disposed here;
            ' after a successful open its state is Open and nothing is done.
            If connection IsNot Nothing AndAlso Not Me.UseMasterWebService AndAlso connection.State <> ConnectionState.Open Then
                connection.Dispose()
                connection = Nothing
            End If
        End Try
    End Sub

#Region "Sql Definitions"
    Public Overrides Function PrepareSqlValue(SqlValue As String) As String
        ' Doubles single quotes so the value can sit inside a quoted literal, e.g. it's becomes
        ' it''s; callers must add the surrounding quotes.
        Return SqlValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Uses the string exactly as given, without the sync-mode change Connect makes; it returns
    ''' True after a query on sqlite_master, and any failure reaches the caller as an exception
    ''' rather than False.
    ''' </summary>
    Public Overrides Function TestConnection(connectionString As String) As Boolean
        Dim connection As SQLiteConnection = New SQLiteConnection()
        Try
            connection.ConnectionString = connectionString
            connection.Open()

            Dim command As SQLiteCommand = connection.CreateCommand()
            command.CommandText = "SELECT name FROM sqlite_master"
            Dim Reader As SQLiteDataReader = command.ExecuteReader()
            Reader.Close()

            connection.Close()
            connection.Dispose()
            connection = Nothing
            Return True
        Finally
            If connection IsNot Nothing Then
                connection.Dispose()
                connection = Nothing
            End If
        End Try
    End Function

#Region "Work in progress"

    ''' <summary>
    ''' Only string right values get COLLATE NOCASE, which makes SQLite compare them without regard
    ''' to ASCII letter case; NOTNULL, Nothing and all other types add no suffix.
    ''' </summary>
    Protected Overrides Function AppendRightWhere(columnOperator As ColumnOperator, rightValue As Object) As String
        Select Case columnOperator
            Case ColumnOperator.NOTNULL
                Return String.Empty
        End Select

        If rightValue Is Nothing Then
            Return String.Empty
        ElseIf TypeOf rightValue Is String Then
            Return " COLLATE NOCASE"
        Else
            Return String.Empty
        End If
    End Function

    Public Overrides Sub CreateTable(sqlTable As SqlTableInfo)
        Dim connectionOpened As Boolean

        Try
            If Not IsConnected() Then
                Connect()
                connectionOpened = True
            End If

            ' One column definition per column, in the same order as sqlTable.Columns.
            Dim sqlColumns(sqlTable.Columns.Count - 1) As String

            Dim sqlPrimaryIndexes() As String = Nothing

            'Add primary columns
            For i = 0 To sqlTable.Columns.Count - 1
                If sqlTable.Columns(i).Primary Then
                    If sqlPrimaryIndexes Is Nothing Then
                        ReDim sqlPrimaryIndexes(0)
                    Else
                        ReDim Preserve sqlPrimaryIndexes(0 To sqlPrimaryIndexes.Length)
                    End If

                    sqlPrimaryIndexes(sqlPrimaryIndexes.Length - 1) = sqlTable.Columns(i).ColumnName
                End If
            Next
            ' With no primary columns this makes a one-element array holding Nothing, which
            ' String.Join turns into an empty {2} in the create syntax.
            If sqlPrimaryIndexes Is Nothing Then
                ReDim Preserve sqlPrimaryIndexes(0)
            End If

            'Add normal columns
            For i = 0 To sqlTable.Columns.Count - 1
                ' SqlPrimaryColumnFormat is used only when exactly one primary name was collected;
                ' with a composite key the primary columns get the normal formats. IIf evaluates
                ' every branch before choosing one.
                Dim columnFormat As String = CStr(IIf(sqlTable.Columns(i).Primary And sqlPrimaryIndexes.Length = 1, Me.SqlPrimaryColumnFormat, IIf(sqlTable.Columns(i).DefaultValue Is Nothing, SqlNormalColumnNoDefaultFormat, SqlNormalColumnFormat)))
                ' Placeholders are filled with Replace, so a format that leaves one out simply
                ' skips that part.
                sqlColumns(i) = columnFormat.Replace("{0}", sqlTable.Columns(i).ColumnName)
                sqlColumns(i) = sqlColumns(i).Replace("{1}", GetColumnDataType(sqlTable.Columns(i).ColumnType, sqlTable.Columns(i).ColumnLength))
                sqlColumns(i) = sqlColumns(i).Replace("{2}", GetColumnDefaultValue(sqlTable.Columns(i).ColumnType, sqlTable.Columns(i).DefaultValue))
            Next

            ' In the create syntax, {0} is the table name, {1} the joined column definitions and
            ' {2} the joined primary column names.
            Dim sql As String = Me.SqlCreateTableSyntax.Replace("{0}", sqlTable.TableName)
            sql = sql.Replace("{1}", String.Join(CStr(Me.SqlTableColumnsSeparator), sqlColumns))
            sql = sql.Replace("{2}", String.Join(CStr(Me.SqlTableColumnsSeparator), sqlPrimaryIndexes))
            ExecuteNonQuery(sql)

            ' A composite key also gets a unique index; table Orders with primaries Id and Line
            ' gives CREATE UNIQUE INDEX 'Orders_constraint_name' ON Orders (Id, Line), with the
            ' configured separator between the names.
            If sqlPrimaryIndexes.Length > 1 Then
                Dim additionalPrimary As String = String.Format("CREATE UNIQUE INDEX '{0}_constraint_name' ON {0} ({1})", sqlTable.TableName, String.Join(CStr(Me.SqlTableColumnsSeparator), sqlPrimaryIndexes))
                ExecuteNonQuery(additionalPrimary)
            End If
        Finally
            ' Disconnects only when this method opened the connection, so a connection the caller
            ' already held stays open.
            If connectionOpened Then
                Me.Disconnect()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Always throws; callers must rebuild the table to remove a column.
    ''' </summary>
    Public Overrides Sub DropColumn(tableName As String, columnName As String)
        'sqlite does not support dropping columns
        Throw New NotSupportedException("SQLite does not support dropping columns")
    End Sub

    Public Overrides Sub AlterColumn(tableName As String, columnName As String, changes As SqlColumnInfo)
        'sqlite does not support altering columns
        Throw New NotSupportedException("SQLite does not support altering columns")
    End Sub

    ''' <summary>
    ''' A length of 0 picks the unsized type; otherwise the length is kept, so String 50 gives
    ''' VarChar(50) and Integer 8 gives BigInt(8). Any other data type throws
    ''' NotImplementedException.
    ''' </summary>
    Protected Overrides Function GetColumnDataType(dataType As ColumnDataType, length As Integer) As String
        Select Case dataType
            Case ColumnDataType.Bool
                Return "Boolean"
            Case ColumnDataType.Date
                Return "DateTime"
            Case ColumnDataType.Integer
                If length = 0 Then
                    Return "Int"
                Else
                    Return String.Format("BigInt({0})", length)
                End If
            Case ColumnDataType.String
                If length = 0 Then
                    Return "Text"
                Else
                    Return String.Format("VarChar({0})", length)
                End If
            Case Else
                Throw New NotImplementedException(dataType.ToString())
        End Select
    End Function

    Protected Overrides Function GetColumnDefaultValue(dataType As ColumnDataType, defaultValue As Object) As String
        ' Every branch produces NOT NULL; only a non-Nothing default adds a DEFAULT clause.
        If defaultValue Is Nothing Then
            Return "NOT NULL"
        ElseIf TypeOf defaultValue Is Date Or TypeOf defaultValue Is DateTime Then
            ' Dates use DateTimeFormat with invariant culture inside the engine's date quotes, so
            ' the text does not depend on the current culture.
            Return String.Format("NOT NULL DEFAULT {0}{1}{2}", DateTimeStartQuote, CDate(defaultValue).ToString(DateTimeFormat, CultureInfo.InvariantCulture.DateTimeFormat), DateTimeEndQuote)
        Else
            ' Other defaults are quoted and escaped, e.g. 5 gives NOT NULL DEFAULT '5'.
            Return String.Format("NOT NULL DEFAULT '{0}'", PrepareSqlValue(defaultValue.ToString()))
        End If
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Writes a SQL script to the stream that recreates the schema objects and the rows of each
    ''' table.
    ''' </summary>
    Public Overrides Sub DumpDatabase(dumpStats As Boolean, stream As Stream)
        Dim isNeedDisconnect As Boolean = False
        Dim prevCulture As CultureInfo = CultureInfo.CurrentCulture
        Dim prevAutoDisconnect As Boolean = AutoDisconnect
        Dim keywords As DataTable
        Dim k As Integer

        Try
            ' Invariant culture makes the values that the format call at the end converts to text,
            ' such as decimals, use a fixed format.
            Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture

            If Not IsConnected() Then
                Connect()
                ' AutoDisconnect is turned off while the dump runs and restored in Finally, and
                ' only when this method made the connection.
                AutoDisconnect = False
                isNeedDisconnect = True
            End If
            ' Disposing the writer also closes the caller's stream.
            Using writer As StreamWriter = New StreamWriter(stream)
                ' Rows without sql are skipped; the order is by name, and for objects with the
                ' same name a table comes first.
                keywords = Execute("SELECT * FROM sqlite_master WHERE sql IS NOT NULL ORDER BY name, type=""table"" DESC, type=""index""")
                ' get list of keywords
                For k = 0 To keywords.Rows.Count - 1
                    Dim objName As String = CStr(keywords.Rows(k)("name"))
                    Dim nextObjName As String = String.Empty
                    If k < keywords.Rows.Count - 1 Then
                        nextObjName = CStr(keywords.Rows(k + 1)("name"))
                    End If

                    ' An object is skipped only when its name ends with _stats and dumpStats is
                    ' False, so user_stats is left out but stats_log is kept.
                    If dumpStats OrElse objName.IndexOf("stats", StringComparison.InvariantCultureIgnoreCase) = -1 OrElse Not objName.EndsWith("_stats", StringComparison.InvariantCultureIgnoreCase) Then
                        If CStr(keywords.Rows(k)("type")) = "table" Then
                            ' Each table's DELETE is written just before its CREATE statement.
                            writer.WriteLine("DELETE FROM ""{0}"";", objName)
                        End If

                        writer.WriteLine("{0};", keywords.Rows(k)("sql"))

                        ' Rows are written only after the last sqlite_master entry with this name,
                        ' so a table's data follows the definitions that share its name.
                        If objName <> nextObjName Then
                            If CStr(keywords.Rows(k)("type")) = "table" Then
                            Using dbCommand As IDbCommand = GetDBCommand(String.Format("SELECT * FROM {0}", objName))
                                Using dr As IDataReader = dbCommand.ExecuteReader()
                                    ' get bodies of all objects
                                    Dim f As Integer = 0
                                    Dim cols As Integer = 0

                                    Dim insertBuilder As StringBuilder = Nothing
                                    Dim insert As String = Nothing
                                    While dr.Read()
                                        ' The INSERT template is built from the first row's
                                        ' schema, so an empty table produces no INSERT lines.
                                        If insertBuilder Is Nothing Then
                                            ' dump table columns
                                            insertBuilder = New StringBuilder(String.Format("INSERT INTO ""{0}"" (", objName))
                                            Dim schema As DataTable = dr.GetSchemaTable()
                                            cols = schema.Rows.Count
                                            Dim i As Integer = 0
                                            While i < schema.Rows.Count
                                                If i > 0 Then
                                                    insertBuilder.Append(", ")
                                                End If
                                                insertBuilder.Append(schema.Rows(i)("ColumnName"))
                                                i += 1
                                            End While
                                            insertBuilder.Append(") VALUES (")
                                            ' create insert syntax
                                            i = 0
                                            While i < schema.Rows.Count
                                                If i > 0 Then
                                                    insertBuilder.Append(", ")
                                                End If
                                                ' "{{{0}}}" writes a literal placeholder, so columns
                                                ' a and b give INSERT INTO "t" (a, b) VALUES ({0},
                                                ' {1}).
                                                insertBuilder.AppendFormat("{{{0}}}", i)
                                                i += 1
                                            End While

                                            insertBuilder.Append(")")
                                            insert = insertBuilder.ToString()
                                        End If

                                        Dim args(cols - 1) As Object
                                        Dim obj As Object
                                        For f = 0 To dr.FieldCount - 1 ' catenate values
                                            obj = dr.GetValue(f)
                                            ' Strings are quoted and escaped, DateTime values use
                                            ' the engine's date quotes, DBNull becomes NULL, and
                                            ' any other value is turned into text by the format
                                            ' call.
                                            If TypeOf obj Is String Then
                                                args(f) = String.Format("'{0}'", PrepareSqlValue(CStr(obj)))
                                            ElseIf TypeOf obj Is DateTime Then
                                                args(f) = String.Format("{0}{1}{2}", DateTimeStartQuote, CDate(obj).ToString(DateTimeFormat, CultureInfo.InvariantCulture.DateTimeFormat), DateTimeEndQuote)
                                            ElseIf TypeOf obj Is DBNull Then
                                                args(f) = "NULL"
                                            Else
                                                args(f) = obj
                                            End If
                                        Next

                                        ' Fills the numbered placeholders of the template with
                                        ' this row's values; braces inside a value are not parsed
                                        ' again.
                                        writer.WriteLine(insert, args)
                                    End While
                                End Using
                            End Using
                            End If
                            ' A blank line separates dumped objects, except after the last row.
                            If Not String.IsNullOrEmpty(nextObjName) Then
                                writer.WriteLine()
                            End If
                        End If
                    End If
                Next
            End Using
        Finally
            ' Restores the thread's culture on every exit and, if this method connected,
            ' disconnects and restores AutoDisconnect.
            Thread.CurrentThread.CurrentCulture = prevCulture
            If isNeedDisconnect Then
                Disconnect()
                AutoDisconnect = prevAutoDisconnect
            End If
        End Try
    End Sub

    Public Overrides Sub ImportDatabaseIfEmpty()

    End Sub

    '''<summary>
    '''Releases unmanaged and - optionally - managed resources
    '''</summary>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Thread connections are left untouched and the disposed flag stays unset; otherwise the
        ' connection is closed if open, disposed and cleared, and the flag is set even when
        ' disposing is False.
        If Not IsThreadConnection Then
            ' Check to see if Dispose has already been called.
            If Not Me.disposed Then
                ' If disposing equals true, dispose all managed 
                ' and unmanaged resources.
                If disposing Then
                    If Connection IsNot Nothing Then
                        ' Release the native unmanaged resources used by this object here.
                        If Connection.State <> ConnectionState.Closed Then
                            Connection.Close()
                        End If
                        Connection.Dispose()
                        Connection = Nothing
                    End If
                End If
            End If
            Me.disposed = True
        End If
    End Sub

    Public Overrides Sub ExecuteScriptFile(file As String)
        ' Always throws; script files cannot be run through this manager.
        Throw New NotImplementedException()
    End Sub
End Class
