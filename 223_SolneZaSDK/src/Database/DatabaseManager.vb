Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports SolneZa.Interfaces.Database
Imports SolneZa.Interfaces.Logging
Imports SolneZa.SDK.Files
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Web.References.ServerUtilities
Imports SolneZa.SDK.Remote.WebServices

Namespace Database
    Partial Public MustInherit Class DatabaseManager
        Implements IDatabaseProvider, IDisposable

#Region "Declarations"

        ''' <summary>
        ''' Lock object taken by Execute and ExecuteNonQuery, so that one instance never runs two
        ''' statements at once and the last-command text, the query counter, the cache and the
        ''' connection are only touched by one thread at a time.
        ''' </summary>
        Private ReadOnly _syncLock As New Object
        ''' <summary>
        ''' Backing field for IsThreadConnection. CreateDatabaseManagerForThread sets it when this
        ''' instance becomes the provider registered for a thread, and DisconnectThreadConnection
        ''' clears it before closing that provider.
        ''' </summary>
        Private _isThreadConnection As Boolean = False
        ''' <summary>
        ''' Text placed after each INSERT statement when Insert(DataTable) batches several rows into
        ''' one command string. Providers can change it through the field.
        ''' </summary>
        Protected _commandSeparator As String = ";"
        ''' <summary>
        ''' Format for DateTime literals in INSERT, UPDATE and WHERE text. Providers assign their
        ''' own engine syntax to these protected fields, and the public read-only properties below
        ''' expose them to callers that build SQL by hand.
        ''' </summary>
        Protected _dateTimeFormat As String = "yyyy-MM-dd HH:mm:ss"
        ''' <summary>
        ''' Date literals use separate start and end delimiters, so an engine whose date syntax
        ''' opens and closes with different characters can set each one on its own.
        ''' </summary>
        Protected _dateTimeStartQuote As String = "'"
        Protected _dateTimeEndQuote As String = "'"
        ''' <summary>
        ''' Wrapped around every string value after PrepareSqlValue has processed it, in inserts,
        ''' updates, key lookups and WHERE values.
        ''' </summary>
        Protected _stringQuote As String = "'"
        ''' <summary>
        ''' Text written for DBNull values in INSERT and UPDATE, and for Nothing values on either
        ''' side of a WHERE comparison.
        ''' </summary>
        Protected _nullValue As String = "NULL"
        ''' <summary>
        ''' The open database connection. Connect assigns it through the Connection property.
        ''' Disconnect closes it, disposes it and sets it back to Nothing, which is what IsConnected
        ''' tests first.
        ''' </summary>
        Private _connection As IDbConnection
        ''' <summary>
        ''' Not Nothing while a transaction is open. Execute and ExecuteNonQuery skip their
        ''' automatic disconnect while it is set. Commit and rollback always reset it to Nothing,
        ''' even when no connection is open.
        ''' </summary>
        Private _transaction As IDbTransaction
        ''' <summary>
        ''' With the default of True, the connection is closed after each statement that runs
        ''' outside a transaction. The next statement reconnects through Connect.
        ''' </summary>
        Private _autoDisconnect As Boolean = True
        ''' <summary>
        ''' Counts consecutive lost-connection retries in ExecuteNonQuery. Three retries are
        ''' allowed. Any statement that succeeds, in Execute or ExecuteNonQuery, sets it back to 0.
        ''' </summary>
        Private _sqlConnectionLostRetries As Integer = 0
        Private _sqlCommand As String = String.Empty
        ''' <summary>
        ''' Incremented by Execute on the local path before the cache lookup, so cache hits are
        ''' counted too. ExecuteNonQuery and the web-service path leave it unchanged.
        ''' </summary>
        Private _sqlNumberOfQueries As Integer = 0
        Private _rollbackOnError As Boolean = True
        Private ReadOnly _threadLock As New Object
        ''' <summary>
        ''' Running total of the time spent in local Execute and ExecuteNonQuery calls. It is added
        ''' in Finally blocks, so failed statements count as well.
        ''' </summary>
        Private _sqlTime As TimeSpan = New TimeSpan
        ''' <summary>
        ''' Set when ExecuteNonQuery fails for good, and when ConvertDataReaderToDataSet catches an
        ''' error. GetLastError returns it.
        ''' </summary>
        Private _lastError As Exception
        ''' <summary>
        ''' When True, statements are sent to the SOAP service at _masterWebServiceUrl. The
        ''' transaction methods do nothing, and IsConnected reports True for any non-Nothing
        ''' connection.
        ''' </summary>
        Private _useMasterWebService As Boolean = False
        Private _masterWebServiceUrl As Uri
        ''' <summary>
        ''' Read by ConvertDataReaderToDataSet. When True, DateTime values read from the database
        ''' are treated as UTC and converted to the current time zone.
        ''' </summary>
        Private _convertRetrievedDatesToLocal As Boolean = False
        ''' <summary>
        ''' In this class, virtual mode only switches the query cache off, both for lookups and for
        ''' storing results. The offset and count below are kept for the providers.
        ''' </summary>
        Private _virtualMode As Boolean = False
        Private _virtualRowOffset As ULong = 0
        Private _virtualRowCount As ULong = 10
        ''' <summary>
        ''' When True, WaitForReplicationOnInsert returns at once, without reading the replication
        ''' config or polling.
        ''' </summary>
        Private _disableReplicationSync As Boolean = False
        Private _disableReplication As Boolean = False
        ''' <summary>
        ''' Results of Execute, keyed by the exact SQL text. The same DataTable instance is handed
        ''' to every caller that runs that text, so a change made by one caller is seen by the next.
        ''' The cache is emptied by any ExecuteNonQuery and by Disconnect while caching is enabled.
        ''' </summary>
        Private ReadOnly _queryCache As New Dictionary(Of String, DataTable)

        ''' <summary>
        ''' Schema-statement templates. Each placeholder in braces is filled with String.Replace by
        ''' CreateTable, DropTable, AddColumn, AlterColumn and DropColumn. Providers override the
        ''' values to match their engine.
        ''' </summary>
        Protected Property SqlDropTableSyntax As String = "DROP TABLE {TABLE}"
        Protected Property SqlDropColumnSyntax As String = "ALTER TABLE {TABLE} DROP COLUMN {COLUMN}"

        ''' <summary>
        ''' CreateTable replaces {COLUMNS} with the column definitions joined by
        ''' SqlTableColumnsSeparator, and {PRIMARY_COLUMNS} with the names of the primary columns
        ''' joined the same way.
        ''' </summary>
        Protected Property SqlCreateTableSyntax As String =
                "CREATE TABLE {TABLE} ({COLUMNS}, PRIMARY KEY ({PRIMARY_COLUMNS}))"

        ''' <summary>
        ''' Column definition used in CreateTable, and as the {COLUMN_DEFINITION} part of add and
        ''' modify statements, when the column has a DefaultValue. The variant without a default is
        ''' used when DefaultValue is Nothing.
        ''' </summary>
        Protected Property SqlNormalColumnFormat As String = "{COLUMN} {TYPE} NOT NULL DEFAULT {DEFAULT}"

        Protected Property SqlNormalColumnNoDefaultFormat As String = "{COLUMN} {TYPE} NOT NULL"
        ''' <summary>
        ''' Primary columns never get a DEFAULT clause, whatever their DefaultValue holds.
        ''' </summary>
        Protected Property SqlPrimaryColumnFormat As String = "{COLUMN} {TYPE} NOT NULL"
        Protected Property SqlTableColumnsSeparator As Char = ","c

        ''' <summary>
        ''' AddColumn chooses between the two add templates by whether DefaultValue is Nothing. It
        ''' replaces {COLUMN_DEFINITION} first, so the placeholders inside the inserted column
        ''' format are filled by the later Replace calls.
        ''' </summary>
        Protected Property SqlAddColumnFormat As String = "ALTER TABLE {TABLE} ADD {COLUMN_DEFINITION}"
        Protected Property SqlAddColumnNoDefaultFormat As String = "ALTER TABLE {TABLE} ADD {COLUMN_DEFINITION}"

        ''' <summary>
        ''' AlterColumn uses the modify templates in the same two-stage way that AddColumn uses the
        ''' add templates.
        ''' </summary>
        Protected Property SqlModifyColumnFormat As String = "ALTER TABLE {TABLE} ALTER COLUMN {COLUMN_DEFINITION}"

        Protected Property SqlModifyColumnNoDefaultFormat As String =
                "ALTER TABLE {TABLE} ALTER COLUMN {COLUMN_DEFINITION}"

#Region "Public Events"

        ''' <summary>
        ''' Raised by ExecuteNonQuery when a statement fails. A handler can set LostConnection,
        ''' ErrorMessage and ErrorSource on the arguments, which then decide whether the statement
        ''' is retried and what gets logged.
        ''' </summary>
        Protected Event SqlException As IDatabaseProvider.SqlExceptionEventHandler Implements IDatabaseProvider.SqlException

#End Region

#End Region

#Region "Constructors"

        ''' <summary>
        ''' Instances come only from subclasses. CreateDatabaseManager passes a single Boolean to
        ''' the constructor by reflection, so each provider class needs a constructor that takes it.
        ''' </summary>
        Protected Sub New()
        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' When True, Insert and Update do not run their SQL. They append it to the "SqlQueries"
        ''' list in Utility.PageLoadVariables and return 1. Delete and ExecuteNonQuery still run
        ''' immediately.
        ''' </summary>
        Public Property EnableBackGroundUpdates As Boolean Implements IDatabaseProvider.EnableBackGroundUpdates

        ''' <summary>
        ''' Turns on the result cache in Execute. Writes through ExecuteNonQuery and calls to
        ''' Disconnect empty the cache.
        ''' </summary>
        Public Property EnableQueryCache As Boolean Implements IDatabaseProvider.EnableQueryCache

        Public Property DisableReplication As Boolean Implements IDatabaseProvider.DisableReplication
            Get
                Return _disableReplication
            End Get
            Set(value As Boolean)
                _disableReplication = value
            End Set
        End Property

        Public Property DisableReplicationSync As Boolean
            Get
                Return _disableReplicationSync
            End Get
            Set(value As Boolean)
                _disableReplicationSync = value
            End Set
        End Property

        ''' <summary>
        ''' Set to True by CreateDatabaseManager when the "MasterWebService" app setting is present.
        ''' </summary>
        Public Property UseMasterWebService As Boolean
            Get
                Return _useMasterWebService
            End Get
            Set(value As Boolean)
                _useMasterWebService = value
            End Set
        End Property

        ''' <summary>
        ''' The user-info part of this URI must hold "user:password". GetSoap removes it from the
        ''' endpoint URL and turns it into network credentials.
        ''' </summary>
        Public Property MasterWebServiceUrl As Uri
            Get
                Return _masterWebServiceUrl
            End Get
            Set(value As Uri)
                _masterWebServiceUrl = value
            End Set
        End Property

        Protected Property LastError As Exception
            Get
                Return _lastError
            End Get
            Set(value As Exception)
                _lastError = value
            End Set
        End Property

        Public Property VirtualMode As Boolean Implements IDatabaseProvider.VirtualMode
            Get
                Return _virtualMode
            End Get
            Set(value As Boolean)
                _virtualMode = value
            End Set
        End Property

        ''' <summary>
        ''' Returns False here. Providers that support it override this.
        ''' </summary>
        Public Overridable ReadOnly Property SupportsVirtualRowsFound As Boolean Implements IDatabaseProvider.SupportsVirtualRowsFound
            Get
                Return False
            End Get
        End Property

        Protected Overridable ReadOnly Property IsReplicationConnection As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Total of all local statement times accumulated in _sqlTime.
        ''' </summary>
        Public Overridable ReadOnly Property SqlTime As TimeSpan Implements IDatabaseProvider.SqlTime
            Get
                Return _sqlTime
            End Get
        End Property

        ''' <summary>
        ''' The base class returns an empty engine name and ID. Providers override both.
        ''' </summary>
        Public Overridable ReadOnly Property DatabaseEngineName As String Implements IDatabaseProvider.DatabaseEngineName
            Get
                Return ""
            End Get
        End Property

        Public Overridable ReadOnly Property DatabaseEngineId As String Implements IDatabaseProvider.DatabaseEngineId
            Get
                Return ""
            End Get
        End Property

        ''' <summary>
        ''' Protected, so that subclasses can assign the connection they open in Connect. Callers
        ''' outside the hierarchy reach it through the interface.
        ''' </summary>
        Protected Property Connection As IDbConnection Implements IDatabaseProvider.Connection
            Get
                Return _connection
            End Get
            Set(value As IDbConnection)
                _connection = value
            End Set
        End Property

        Public Property RollbackOnError As Boolean Implements IDatabaseProvider.RollbackOnError
            Get
                Return _rollbackOnError
            End Get
            Set(value As Boolean)
                _rollbackOnError = value
            End Set
        End Property

        ''' <summary>
        ''' Switching from False to True while no transaction is open and a connection is active
        ''' closes the connection at once. Without that, the connection would stay open until the
        ''' next statement disconnected it.
        ''' </summary>
        Public Property AutoDisconnect As Boolean Implements IDatabaseProvider.AutoDisconnect
            Get
                Return _autoDisconnect
            End Get
            Set(value As Boolean)
                ' The first two tests use And, so both are always evaluated. IsConnected is only
                ' called when the earlier tests pass, because of AndAlso.
                If Not _autoDisconnect And value And Transaction Is Nothing AndAlso IsConnected() Then
                    Disconnect()
                End If
                _autoDisconnect = value
            End Set
        End Property

        ''' <summary>
        ''' The quoting and format settings are exposed read-only, so callers can build SQL text
        ''' that matches what this provider generates.
        ''' </summary>
        Public ReadOnly Property DateTimeFormat As String Implements IDatabaseProvider.DateTimeFormat
            Get
                Return _dateTimeFormat
            End Get
        End Property

        Public ReadOnly Property DateTimeStartQuote As String Implements IDatabaseProvider.DateTimeStartQuote
            Get
                Return _dateTimeStartQuote
            End Get
        End Property

        Public ReadOnly Property DateTimeEndQuote As String Implements IDatabaseProvider.DateTimeEndQuote
            Get
                Return _dateTimeEndQuote
            End Get
        End Property

        Public ReadOnly Property StringQuote As String Implements IDatabaseProvider.StringQuote
            Get
                Return _stringQuote
            End Get
        End Property

        Public ReadOnly Property NullValue As String Implements IDatabaseProvider.NullValue
            Get
                Return _nullValue
            End Get
        End Property

        ''' <summary>
        ''' Holds the text of the most recent local Execute or ExecuteNonQuery call, or the text
        ''' passed to SetLastSql.
        ''' </summary>
        Public ReadOnly Property LastSQLCommand As String Implements IDatabaseProvider.LastSQLCommand
            Get
                Return _sqlCommand
            End Get
        End Property

        Public ReadOnly Property NumberOfQueries As Integer Implements IDatabaseProvider.NumberOfQueries
            Get
                Return _sqlNumberOfQueries
            End Get
        End Property

        Protected Property Transaction As IDbTransaction Implements IDatabaseProvider.Transaction
            Get
                Return _transaction
            End Get
            Set(value As IDbTransaction)
                _transaction = value
            End Set
        End Property

        Public ReadOnly Property CommandSeparator As String Implements IDatabaseProvider.CommandSeparator
            Get
                Return _commandSeparator
            End Get
        End Property

        ''' <summary>
        ''' Affects only the DateTime columns that ConvertDataReaderToDataSet fills.
        ''' </summary>
        Public Property ConvertRetrievedDatesToLocal As Boolean Implements IDatabaseProvider.ConvertRetrievedDatesToLocal
            Get
                Return _convertRetrievedDatesToLocal
            End Get
            Set(value As Boolean)
                _convertRetrievedDatesToLocal = value
            End Set
        End Property

        ''' <summary>
        ''' Stored for providers. Nothing in this class reads the offset or the count.
        ''' </summary>
        Public Property VirtualRowOffset As ULong Implements IDatabaseProvider.VirtualRowOffset
            Get
                Return _virtualRowOffset
            End Get
            Set(value As ULong)
                _virtualRowOffset = value
            End Set
        End Property

        Public Property VirtualRowCount As ULong Implements IDatabaseProvider.VirtualRowCount
            Get
                Return _virtualRowCount
            End Get
            Set(value As ULong)
                _virtualRowCount = value
            End Set
        End Property

        Public Overridable ReadOnly Property StringAddFormat As String Implements IDatabaseProvider.StringAddFormat
            Get
                Return ""
            End Get
        End Property

#End Region

#Region "Api Query Conversion"

        ''' <summary>
        ''' Converts an API query description into a CustomQueryInfo. The where text becomes a
        ''' single AND-joined group, and each order field is mapped to a database column name
        ''' through the DatabaseField attribute on the matching property of the data source class.
        ''' For example, order field "Name|Title" gives property Name and field name Title, and
        ''' Title replaces the current-id placeholder in the attribute text.
        ''' </summary>
        Public Shared Function ApiToCustomQueryInfo(ByVal queryInfo As ApiQueryInfo, ByVal dataSourceClass As String, ByVal dataSourceAssembly As String) As CustomQueryInfo
            ' Matches a leading word for the property name, optionally followed by "|" and a
            ' second word for the field name.
            Dim propertyRegex As New Regex("^(?<name>\w+)(?:\|(?<fieldName>\w+))?")

            ' A Nothing query is replaced with an empty one, so its default row count, offset,
            ' where text and order list apply.
            If queryInfo Is Nothing Then queryInfo = New ApiQueryInfo

            ' Guarantees a non-Nothing string for the where-text regex matching.
            If String.IsNullOrEmpty(queryInfo.Where) Then queryInfo.Where = String.Empty
            If queryInfo.Order Is Nothing Then queryInfo.Order = New List(Of ApiOrder)

            ' Row count and offset pass straight through. Only the where text and the order list
            ' are translated.
            Dim customQueryInfo As New CustomQueryInfo(queryInfo.RowCount, queryInfo.Offset)

            ApiWhereToCustomWhere(queryInfo.Where, customQueryInfo, dataSourceClass, dataSourceAssembly)

            If queryInfo.Order IsNot Nothing Then
                customQueryInfo.Order = New OrderList()

                For Each apiOrder In queryInfo.Order
                    ' Order fields that do not start with a word character are skipped silently
                    ' and add nothing to the order list.
                    If propertyRegex.IsMatch(apiOrder.Field) Then
                        Dim match = propertyRegex.Match(apiOrder.Field)

                        Dim orderInfo As New OrderInfo
                        Dim columnInfo As New ColumnInfo()

                        Dim propertyName = match.Groups("name").Value
                        Dim fieldName = String.Empty
                        If match.Groups("fieldName").Success Then fieldName = match.Groups("fieldName").Value

                        columnInfo.ColumnName = ApiGetColumnName(dataSourceClass, dataSourceAssembly, propertyName,
                                                                 fieldName)

                        orderInfo.Column = columnInfo
                        ' Any direction other than Ascending becomes Descending. IIf returns
                        ' Object, which CInt turns back into the enum's integer.
                        orderInfo.Direction =
                            CInt(IIf(apiOrder.Direction = OrderDirection.Ascending, OrderDirection.Ascending,
                                     OrderDirection.Descending))

                        customQueryInfo.Order.Add(orderInfo)
                    End If
                Next
            End If
            Return customQueryInfo
        End Function

        ''' <summary>
        ''' Parses the API where text into WhereInfo entries joined with AND. valuesRegex picks out
        ''' candidate segments, either a parenthesized part or a "property operator value"
        ''' comparison, and regex then extracts each "name[|field] operator value" from a segment.
        ''' Example: "Status = 'Active'" gives name Status, operator "=", and value 'Active'. The
        ''' quotes are stripped and the value becomes "1", giving an Equal condition on the Status
        ''' column against the string "1".
        ''' </summary>
        Private Shared Sub ApiWhereToCustomWhere(ByVal whereClause As String, ByVal customQueryInfo As CustomQueryInfo,
                                                 ByVal dataSourceClass As String, ByVal dataSourceAssembly As String)
            Dim whereList As New WhereList
            whereList.Operator = WhereOperator.And

            ' A value is either text in single quotes or digits. The operators it accepts are !=,
            ' >, >=, <, <=, =, LIKE and NOT LIKE.
            Dim valuesRegex As New Regex(
                "^(?:\((?<sub>.+)\))|(?:(?<property>[\w|\.]+)\s+(?:(?<operator>(?:(?:!=)|(?:>=?)|(?:<=?)|(?:=)|(?:(?:NOT )?LIKE)))\s+(?<value>'.+'|\d+?)))$")
            ' The value group ".+" is greedy, so it takes everything up to the end of the segment
            ' that valuesRegex matched.
            Dim regex As New Regex("(?:(?<name>\w+)(?:\|(?<fieldName>\w+))?\s+(?<operator>(?:!=)|(?:>=?)|(?:<=?)|(?:=)|(?:(?:NOT )?LIKE))\s+(?<value>.+))")

            For Each valueMatch As Match In valuesRegex.Matches(whereClause)
                If valueMatch.Success Then
                    For Each subMatch As Match In regex.Matches(valueMatch.Value)
                        If subMatch.Success Then
                            Dim propertyName = subMatch.Groups("name").Value

                            Dim fieldName = String.Empty
                            If subMatch.Groups("fieldName").Success Then fieldName = subMatch.Groups("fieldName").Value

                            Dim whereOperator = subMatch.Groups("operator").Value
                            Dim whereValue = subMatch.Groups("value").Value
                            ' Only one pair of surrounding single quotes is removed. A value
                            ' without them is kept as written.
                            If whereValue.StartsWith("'") AndAlso whereValue.EndsWith("'") Then whereValue = whereValue.Substring(1, whereValue.Length - 2)

                            ' For the Status property, the names Active and Suspended become the
                            ' stored codes "1" and "2". Any other value passes through unchanged.
                            If propertyName = "Status" Then
                                Dim value = whereValue
                                Select Case value
                                    Case BillingStatus.Active.ToString()
                                        whereValue = "1"
                                    Case BillingStatus.Suspended.ToString()
                                        whereValue = "2"
                                End Select
                            End If

                            ' For the ServiceManager property, the names Automatic, Manual and
                            ' Disabled become the codes "1", "2" and "3". Any other value passes
                            ' through unchanged.
                            If propertyName = "ServiceManager" Then
                                Dim value = whereValue
                                Select Case value
                                    Case ServiceStartup.Automatic.ToString()
                                        whereValue = "1"
                                    Case ServiceStartup.Disabled.ToString()
                                        whereValue = "3"
                                    Case ServiceStartup.Manual.ToString()
                                        whereValue = "2"
                                End Select
                            End If

                            Dim whereInfo As New WhereInfo
                            ' Maps the operator text onto ColumnOperator. Text outside the eight
                            ' listed forms throws NotImplementedException.
                            Select Case whereOperator
                                Case ">"
                                    whereInfo.ColumnOperator = ColumnOperator.GreaterThan
                                Case ">="
                                    whereInfo.ColumnOperator = ColumnOperator.GreaterOrEqualTo
                                Case "="
                                    whereInfo.ColumnOperator = ColumnOperator.Equal
                                Case "!="
                                    whereInfo.ColumnOperator = ColumnOperator.Different
                                Case "<"
                                    whereInfo.ColumnOperator = ColumnOperator.LowerThan
                                Case "<="
                                    whereInfo.ColumnOperator = ColumnOperator.LowerOrEqualTo
                                Case "LIKE"
                                    whereInfo.ColumnOperator = ColumnOperator.Like
                                Case "NOT LIKE"
                                    whereInfo.ColumnOperator = ColumnOperator.NotLike
                                Case Else
                                    Throw New NotImplementedException($"Operator '{whereOperator}' is not implemented.")
                            End Select

                            Dim columnInfo As New ColumnInfo

                            columnInfo.ColumnName = ApiGetColumnName(dataSourceClass, dataSourceAssembly, propertyName,
                                                                     fieldName)

                            ' The value is marked FormatString, so BuildWhere renders it as a
                            ' quoted string even when it is made only of digits, such as the "1"
                            ' produced by the Status mapping.
                            Dim columnValueColumnValue As New ColumnInfo
                            columnValueColumnValue.FormatString = True
                            columnValueColumnValue.ColumnName = whereValue

                            whereInfo.Column = columnInfo
                            whereInfo.ColumnValue = columnValueColumnValue

                            whereList.Add(whereInfo)
                        End If
                    Next
                End If
            Next
            ' A where text that yields no condition leaves WhereGroups as the CustomQueryInfo
            ' constructor set it.
            If whereList.Count > 0 Then
                customQueryInfo.WhereGroups = New WhereGroups(New WhereGroup(whereList))
            End If
        End Sub

        ''' <summary>
        ''' Resolves an API property name to its SQL column text. It loads the type from the "class,
        ''' assembly" name and finds the property ignoring case. It then takes the first
        ''' DatabaseField attribute and fills in its placeholders with the field name and with the
        ''' TableName of a new instance. An unknown property, or a property without the attribute,
        ''' throws.
        ''' </summary>
        Private Shared Function ApiGetColumnName(ByVal dataSourceClass As String, ByVal dataSourceAssembly As String,
                                                 ByVal propertyName As String, ByVal fieldName As String) As String
            Dim objectType = Type.GetType($"{dataSourceClass}, {dataSourceAssembly}")

            Dim propertyInfo =
                    objectType.GetProperties().FirstOrDefault(Function(p) p.Name.Equals(propertyName,
                                                                                        StringComparison.InvariantCultureIgnoreCase))
            If propertyInfo Is Nothing Then
                Throw New Exception($"Property '{propertyName}' does not exist in the object.")
            End If

            Dim attributes = propertyInfo.GetCustomAttributes(GetType(DatabaseField), False)

            ' GetCustomAttributes returns an array. When the array is empty the loop runs zero
            ' times and control reaches the throw below, and otherwise the first attribute decides
            ' the result.
            If attributes IsNot Nothing Then
                ' The type must have a public parameterless constructor and derive from
                ' ObjectBase, because the table name is read from a fresh instance.
                Dim objectBase = CType(Activator.CreateInstance(objectType), ObjectBase)
                For Each attribute In attributes
                    Dim name = CType(attribute, DatabaseField).Value _
                        .Replace("<REPLACE_WITH_CURRENT_ID>", fieldName) _
                        .Replace("<REPLACE_WITH_NAME_OF_OBJECT_TABLE>", objectBase.TableName)
                    Return name
                Next
            End If

            Throw New Exception($"Property '{propertyName}' has no field information connected to it.")
        End Function

#End Region

#Region "Public Methods"

        ''' <summary>
        ''' Builds a command on the current connection, with a 300-second timeout. Connect must
        ''' already have run, because _connection is used directly.
        ''' </summary>
        Protected Overridable Function GetDBCommand(ByVal Sql As String) As IDbCommand
            Dim command As IDbCommand = _connection.CreateCommand
            command.CommandTimeout = 300
            command.CommandText = Sql
            Return command
        End Function

        ''' <summary>
        ''' Does nothing in web-service mode. When a transaction is already open, it is kept and no
        ''' new one is started, so nested calls share the outer transaction. It connects first if
        ''' needed.
        ''' </summary>
        Protected Overridable Sub BeginTransaction()
            If UseMasterWebService Then Exit Sub
            If Transaction Is Nothing Then
                WriteSqlDebugMessage("Transaction started")

                If Not IsConnected() Then Connect()

                Transaction = Connection.BeginTransaction()
            End If
        End Sub

        ''' <summary>
        ''' The interface members are private and forward to the protected overridable methods, so
        ''' providers can override the behavior without re-implementing the interface.
        ''' </summary>
        Private Sub BeginTransaction_() Implements IDatabaseProvider.BeginTransaction
            BeginTransaction()
        End Sub

        ''' <summary>
        ''' Transaction is cleared even when nothing was rolled back. After a dropped connection,
        ''' later statements then see no open transaction and go back to disconnecting
        ''' automatically.
        ''' </summary>
        Protected Overridable Sub RollbackTransaction()
            If UseMasterWebService Then Exit Sub
            If IsConnected() And Not Transaction Is Nothing Then
                WriteSqlDebugMessage("Transaction Rollback.")
                Transaction.Rollback()
                Transaction.Dispose()
            End If
            Transaction = Nothing
        End Sub

        Private Sub RollbackTransaction_() Implements IDatabaseProvider.RollbackTransaction
            RollbackTransaction()
        End Sub

        ''' <summary>
        ''' Commits and disposes the open transaction. Like the rollback, it always leaves
        ''' Transaction as Nothing, and it does nothing in web-service mode.
        ''' </summary>
        Protected Overridable Sub CommitTransaction()
            If UseMasterWebService Then Exit Sub
            If IsConnected() And Not Transaction Is Nothing Then
                WriteSqlDebugMessage("Transaction Committed.")
                Transaction.Commit()
                Transaction.Dispose()
            End If
            Transaction = Nothing
        End Sub

        Private Sub CommitTransaction_() Implements IDatabaseProvider.CommitTransaction
            CommitTransaction()
        End Sub

        Public Overridable Function IsConnected() As Boolean Implements IDatabaseProvider.IsConnected
            If Connection Is Nothing Then Return False

            ' In web-service mode there is no socket state to check. A non-Nothing connection
            ' object counts as connected.
            If UseMasterWebService Then Return True

            Return (Connection.State = ConnectionState.Open)
        End Function

        ''' <summary>
        ''' Releases the provider registered for the calling thread by
        ''' CreateDatabaseManagerForThread. The entry is removed under the dictionary lock before
        ''' Disconnect is called, because Disconnect leaves the connection open while this provider
        ''' is still the thread's registered one. Errors are logged and not rethrown.
        ''' </summary>
        Public Shared Sub DisconnectThreadConnection()
            Try
                Dim connections =
                        CType(AppDomain.CurrentDomain.GetData("TCAThreadConnections"),
                              Dictionary(Of Integer, IDatabaseProvider))

                If connections IsNot Nothing Then
                    Dim databaseProvider As IDatabaseProvider = Nothing
                    SyncLock connections
                        If connections.ContainsKey(Threading.Thread.CurrentThread.ManagedThreadId) Then
                            databaseProvider = connections.Item(Threading.Thread.CurrentThread.ManagedThreadId)
                            connections.Remove(Threading.Thread.CurrentThread.ManagedThreadId)
                        End If
                    End SyncLock

                    If databaseProvider IsNot Nothing Then
                        databaseProvider.IsThreadConnection = False
                        databaseProvider.Disconnect()
                        databaseProvider.Dispose()
                    End If
                End If
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Empties the query cache first. It then returns early, leaving the connection open, when
        ''' this instance is the provider registered for the current thread, so that a per-thread
        ''' connection survives the automatic disconnects after each statement. Otherwise it closes
        ''' the connection (but not in web-service mode), disposes it and clears it. A second call
        ''' is a no-op once Connection is Nothing.
        ''' </summary>
        Public Overridable Sub Disconnect() Implements IDatabaseProvider.Disconnect
            If EnableQueryCache Then
                _queryCache.Clear()
            End If

            If Connection IsNot Nothing Then
                Dim connections =
                        CType(AppDomain.CurrentDomain.GetData("TCAThreadConnections"),
                              Dictionary(Of Integer, IDatabaseProvider))

                If connections IsNot Nothing Then
                    SyncLock connections
                        If connections.ContainsKey(Threading.Thread.CurrentThread.ManagedThreadId) Then
                            If connections.Item(Threading.Thread.CurrentThread.ManagedThreadId) Is Me Then
                                Return
                            End If
                        End If
                    End SyncLock
                End If

                If Not UseMasterWebService Then
                    If Not Connection.State = ConnectionState.Closed Then Connection.Close()
                End If
                Connection.Dispose()
                Connection = Nothing

                WriteSqlDebugMessage("Disconnected.")
            End If
        End Sub

        Public Overridable Function GetLastError() As Exception Implements IDatabaseProvider.GetLastError
            Return LastError
        End Function

        Protected Sub SetLastSql(ByVal sql As String)
            _sqlCommand = sql
        End Sub

        ''' <summary>
        ''' Logs at Debug level only when SQL debugging is enabled. Both platform branches make the
        ''' same call.
        ''' </summary>
        Protected Shared Sub WriteSqlDebugMessage(ByVal message As String)
            If Utility.IsDebugSqlEnabled() Then
                If System.Environment.OSVersion.Platform = PlatformID.Win32NT Then
                    LogManager.Write(message, Nothing, LogType.Debug)
                Else
                    LogManager.Write(message, Nothing, LogType.Debug)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Runs a query through the SOAP service. The server returns a DataTable serialized as XML
        ''' and then Base64-encoded. The text is decoded with Encoding.Default and loaded with
        ''' ReadXml. This path skips the cache, the counters and the timing. Only WebException is
        ''' logged and wrapped in DatabaseException, and other exceptions propagate unchanged.
        ''' </summary>
        Protected Function ExecuteSqlWithWebService(ByVal sql As String) As DataTable
            Try
                Using server = GetSoap()
                    WriteSqlDebugMessage(sql)

                    Using reader = New System.IO.StringReader(
                                    System.Text.Encoding.Default.GetString(
                                    Convert.FromBase64String(server.ExecuteSqlResultAsBase64String(sql))))
                        Dim table = New DataTable()
                        table.ReadXml(reader)
                        Return table
                    End Using
                End Using
            Catch ex As Net.WebException
                ' The log message gives the scheme, host and port of the service, which leaves out
                ' the credentials in the URI. Index 3 places the SQL text at the start of the
                ' message.
                LogManager.Write(String.Format("Failed to execute webservice '{3}' at {0}://{1}:{2} using the current protocol.", MasterWebServiceUrl.Scheme, MasterWebServiceUrl.Host, MasterWebServiceUrl.Port, sql), LogType.Error)
                LogManager.WriteError(ex)
                Throw New DatabaseException(ex)
            End Try
        End Function

        ''' <summary>
        ''' Returns the affected-row count reported by the service, and handles errors the same way
        ''' as ExecuteSqlWithWebService.
        ''' </summary>
        Protected Function ExecuteNonQueryWithWebService(ByVal sql As String) As Integer
            Try
                Using server = GetSoap()
                    WriteSqlDebugMessage(sql)
                    Return server.ExecuteSqlNonQuery(sql)
                End Using
            Catch ex As Net.WebException
                LogManager.Write(String.Format("Failed to execute webservice '{3}' at {0}://{1}:{2} using the current protocol.", MasterWebServiceUrl.Scheme, MasterWebServiceUrl.Host, MasterWebServiceUrl.Port, sql), LogType.Error)
                LogManager.WriteError(ex)
                Throw New DatabaseException(ex)
            End Try
        End Function

        ''' <summary>
        ''' Builds the SOAP client from MasterWebServiceUrl. The "userinfo@" part is cut out of the
        ''' endpoint URL and split on ":" into user name and password. User info "u:p" gives user
        ''' "u" and password "p", while user info without a colon makes the index 1 lookup throw.
        ''' </summary>
        Private Function GetSoap() As SolneZa.SDK.Web.References.ServerUtilities.ServerUtilities
            Dim server = New OfflineServerUtilities
            server.Url = String.Format("{0}", MasterWebServiceUrl.ToString()).Replace(
                                            String.Format("{0}@", MasterWebServiceUrl.UserInfo), String.Empty)

            server.Credentials = New Net.NetworkCredential(MasterWebServiceUrl.UserInfo.Split(":"c)(0),
                                                           MasterWebServiceUrl.UserInfo.Split(":"c)(1))
            ' The user agent reports the platform label, the runtime version, the OS version
            ' string and the SDK version.
            server.UserAgent =
                String.Format("{0}; .Net {1} {2}; {3}", IIf(Utility.IsMonoEnvironment(), "MonoOS", "Windows"),
                              Environment.Version.ToString(), Environment.OSVersion.VersionString, Utility.GetSolneZaVersion())
            ' Sends the credentials with the first request, instead of waiting for an
            ' authentication challenge.
            server.PreAuthenticate = True
            WebServiceManager.ConfigureCertificatePolicy()
            Return server
        End Function

        ''' <summary>
        ''' Runs a query and returns the first table of the converted result. Order of steps: take
        ''' the lock, take the web-service shortcut, record the SQL and count it, check the cache,
        ''' connect, read, convert, close the reader, disconnect automatically when no transaction
        ''' is open, reset the retry counter, store the result in the cache, and add the time in
        ''' Finally. On failure it rolls back if configured and throws DatabaseException. Unlike
        ''' ExecuteNonQuery, it does not retry.
        ''' </summary>
        Public Overridable Function Execute(ByVal sql As String) As DataTable Implements IDatabaseProvider.Execute
            SyncLock _syncLock
                If UseMasterWebService Then
                    Return ExecuteSqlWithWebService(sql)
                End If

                _sqlCommand = sql
                _sqlNumberOfQueries += 1
                WriteSqlDebugMessage(sql)

                ' The two cache flags are combined with And, and the dictionary lookup only
                ' happens through AndAlso when caching applies.
                If EnableQueryCache And (Not VirtualMode) AndAlso _queryCache.ContainsKey(sql) Then
                    WriteSqlDebugMessage("Query result retrieved from query cache.")
                    Return _queryCache.Item(sql)
                End If

                Dim watch As New Stopwatch
                Dim queryTime As New TimeSpan
                Dim dbCommand As IDbCommand
                Dim dataReader As IDataReader
                Dim dataTable As DataTable

                ' totalTimeBefore is read before the stopwatch starts, so it is zero.
                ' totalTimeAfter stays a zero TimeSpan when the query fails before the conversion
                ' finishes.
                Dim totalTimeAfter As TimeSpan = Nothing
                Dim totalTimeBefore As TimeSpan = watch.Elapsed

                watch.Start()

                If Not IsConnected() Then Connect()
                Try
                    dbCommand = GetDBCommand(sql)

                    Using dbCommand
                        dataReader = dbCommand.ExecuteReader
                        Using dataReader

                            ' queryTime is the time until the reader came back. totalTimeAfter
                            ' minus queryTime is the time spent copying rows into the DataTable.
                            queryTime = watch.Elapsed

                            ' If conversion fails, ConvertDataReaderToDataSet logs the error and
                            ' returns Nothing. Reading Tables then throws, and the Catch below
                            ' wraps that exception.
                            dataTable = ConvertDataReaderToDataSet(dataReader).Tables(0)

                            totalTimeAfter = watch.Elapsed
                            If dataReader.IsClosed = False Then dataReader.Close()

                            ' The connection is closed here only after the reader has been closed,
                            ' and only when no transaction is open. Disconnect also empties the
                            ' cache, which is why the result is stored after this call.
                            If AutoDisconnect And Transaction Is Nothing Then Disconnect()
                            _sqlConnectionLostRetries = 0

                            If EnableQueryCache And (Not VirtualMode) Then
                                ' The DataTable is stored by reference, so the caller and every
                                ' later cache hit share this instance.
                                _queryCache(sql) = dataTable
                            End If

                            Return dataTable
                        End Using
                    End Using
                Catch ex As Exception
                    ' RollbackTransaction also clears Transaction, so the statements after the
                    ' failure run outside any transaction.
                    If RollbackOnError = True AndAlso Not IsNothing(Transaction) Then
                        RollbackTransaction()
                    End If
                    Throw New DatabaseException(ex)
                Finally
                    watch.Stop()
                    Dim totalTime As TimeSpan = watch.Elapsed
                    _sqlTime = _sqlTime.Add(watch.Elapsed)
                    ' Example: the reader returns at 0.2 s, conversion ends at 0.5 s and the
                    ' stopwatch stops at 0.6 s. The retrieval time is 0.5 minus 0.2, which is 0.3,
                    ' and the total shown is 0.6 minus 0.3, also 0.3.
                    WriteSqlDebugMessage(String.Format("Query succesfully executed. Total time: {0} sec(Retrieval: {1} sec)",
                                                       totalTime.Subtract(totalTimeBefore).TotalSeconds - totalTimeAfter.Subtract(queryTime).TotalSeconds,
                                                       totalTimeAfter.Subtract(queryTime).TotalSeconds))
                End Try
            End SyncLock
        End Function

        ''' <summary>
        ''' Empty or whitespace-only text returns 0 without taking the lock or connecting. Otherwise
        ''' the statement runs under the same lock and auto-disconnect rules as Execute. Failures
        ''' can be retried when a SqlException handler reports a lost connection.
        ''' </summary>
        Public Overridable Function ExecuteNonQuery(ByVal sql As String) As Integer Implements IDatabaseProvider.ExecuteNonQuery
            If String.IsNullOrEmpty(sql.Trim) Then Return 0

            SyncLock _syncLock
                If UseMasterWebService Then
                    Return ExecuteNonQueryWithWebService(sql)
                End If

                ' Any write empties the whole cache, because a cached result may no longer match
                ' the data.
                If EnableQueryCache Then
                    _queryCache.Clear()
                End If

                Dim dbCommand As IDbCommand

                _sqlCommand = sql

                WriteSqlDebugMessage(sql)

                Dim watch As New Stopwatch
                watch.Start()

                If Not IsConnected() Then Connect()
                Try
                    dbCommand = GetDBCommand(sql)

                    Using dbCommand
                        Dim result As Integer = dbCommand.ExecuteNonQuery

                        dbCommand.Dispose()

                        If AutoDisconnect And Transaction Is Nothing Then Disconnect()
                        _sqlConnectionLostRetries = 0

                        Return result
                    End Using
                Catch ex As Exception
                    ' Outside web and web-service environments, a failure returns -1 when a method
                    ' named ConvertURLToDataSource is on the call stack. That return skips
                    ' rollback, logging and the exception. Errors raised while walking the stack
                    ' are ignored.
                    Try
                        If Not Utility.IsWebEnvironment() And Not Utility.IsWebServiceEnvironment() Then
                            Dim stackFrames = New StackTrace().GetFrames()

                            For index = 0 To stackFrames.Length - 1
                                If stackFrames(index).GetMethod().Name = "ConvertURLToDataSource" Then
                                    Return -1
                                End If
                            Next
                        End If
                    Catch
                    End Try

                    If RollbackOnError = True AndAlso Not IsNothing(Transaction) Then
                        RollbackTransaction()
                    End If

                    ' Handlers receive the exception and the SQL, and can set LostConnection,
                    ' ErrorMessage and ErrorSource on the arguments.
                    Dim args As New SqlExceptionArgs(ex, sql)
                    RaiseEvent SqlException(args)

                    ' Retries at most three times in a row. After disconnecting and logging, it
                    ' calls itself with the same SQL. SyncLock is re-entrant on the same thread,
                    ' so the recursive call does not deadlock. Because the rollback above has
                    ' already cleared Transaction, the retried statement runs on its own. A fourth
                    ' consecutive lost connection finds the counter at 3 and falls through to the
                    ' throw.
                    If args.LostConnection = True And _sqlConnectionLostRetries < 3 Then
                        _sqlConnectionLostRetries += 1
                        If (IsConnected()) Then
                            Disconnect()
                        End If
                        If (args.ErrorMessage IsNot Nothing AndAlso Not args.ErrorMessage.Equals(String.Empty)) Then
                            LogManager.Write(String.Concat(args.ErrorSource, ": ", args.ErrorMessage),
                                             System.Reflection.MethodBase.GetCurrentMethod(), New Object() {sql}, LogType.Error)
                        Else
                            LogManager.WriteError(ex, New Object() {sql})
                        End If
                        Return ExecuteNonQuery(sql)
                    End If

                    ' LastError is only set for failures that are not retried.
                    LastError = ex

                    ' Errors whose message contains "duplicate primary key" are not logged, but
                    ' they are still thrown as DatabaseException below.
                    If ex.Message.IndexOf("duplicate primary key", StringComparison.InvariantCultureIgnoreCase) =
                       -1 Then
                        If (args.ErrorMessage IsNot Nothing AndAlso Not args.ErrorMessage.Equals(String.Empty)) Then
                            LogManager.Write(String.Concat(args.ErrorSource, ": ", args.ErrorMessage),
                                             System.Reflection.MethodBase.GetCurrentMethod(), New Object() {sql}, LogType.Error)
                        Else
                            LogManager.WriteError(ex, New Object() {sql})
                        End If
                    End If

                    Throw New DatabaseException(ex)
                Finally
                    ' Timing is added in Finally, so failed and retried calls are counted. A
                    ' retried call also adds its own time in its nested call.
                    watch.Stop()
                    _sqlTime = _sqlTime.Add(watch.Elapsed)
                End Try
            End SyncLock
        End Function

        ''' <summary>
        ''' In background mode, the generated INSERT is queued in the page's "SqlQueries" list and 1
        ''' is returned without touching the database. Otherwise it runs at once, and then waits for
        ''' the replication sync check on the row.
        ''' </summary>
        Public Overridable Function Insert(ByVal tableName As String,
                                           ByVal row As DataRow) As Integer Implements IDatabaseProvider.Insert
            If EnableBackGroundUpdates Then
                Dim PageLoadVariables As Hashtable = Utility.PageLoadVariables
                Dim processList As List(Of String) = Nothing

                If PageLoadVariables.Contains("SqlQueries") Then
                    processList = CType(PageLoadVariables.Item("SqlQueries"), List(Of String))
                Else
                    processList = New List(Of String)
                End If
                processList.Add(ExecuteSqlInsertCommand(tableName, row))

                PageLoadVariables.Item("SqlQueries") = processList
                Return 1
            Else
                Dim result As Integer = ExecuteNonQuery(ExecuteSqlInsertCommand(tableName, row))
                WaitForReplicationOnInsert(tableName, row)
                Return result
            End If
        End Function

        ''' <summary>
        ''' Joins one INSERT per row, each followed by CommandSeparator, into a single command. With
        ''' two rows and ";" the command is "INSERT ...;INSERT ...;". An empty table returns 0
        ''' without running anything. The result is whatever the provider reports for the whole
        ''' batch. After the batch runs, each row goes through the replication wait in turn.
        ''' </summary>
        Public Function Insert(ByVal tableName As String, ByVal rows As DataTable, ByVal ignoreDuplicates As Boolean) As Integer Implements IDatabaseProvider.Insert
            Dim sbQuery As New StringBuilder

            Dim count As Integer
            For count = 0 To rows.Rows.Count - 1
                sbQuery.Append(ExecuteSqlInsertCommand(tableName, rows.Rows(count), ignoreDuplicates))
                sbQuery.Append(CommandSeparator)
            Next

            If rows.Rows.Count > 0 Then
                If EnableBackGroundUpdates Then
                    Dim PageLoadVariables As Hashtable = Utility.PageLoadVariables
                    Dim processList As List(Of String) = Nothing

                    If PageLoadVariables.Contains("SqlQueries") Then
                        processList = CType(PageLoadVariables.Item("SqlQueries"), List(Of String))
                    Else
                        processList = New List(Of String)
                    End If
                    processList.Add(sbQuery.ToString)

                    PageLoadVariables.Item("SqlQueries") = processList
                    Return 1
                Else
                    Dim result = ExecuteNonQuery(sbQuery.ToString)

                    For count = 0 To rows.Rows.Count - 1
                        WaitForReplicationOnInsert(tableName, rows.Rows(count))
                    Next

                    Return result
                End If
            End If

            Return 0
        End Function

        ''' <summary>
        ''' Waits until an inserted row can be read back. It reads the timeout in milliseconds from
        ''' the replication config file, and if the timeout is positive and the table has a primary
        ''' key, it polls SELECT COUNT(*) on the key values every 50 ms. Example: a timeout of 200
        ''' gives about five polls before "Sync-Timeout" is raised. Every error, the timeout
        ''' included, is logged here and never reaches the caller.
        ''' </summary>
        Protected Sub WaitForReplicationOnInsert(ByVal tableName As String, ByVal row As DataRow)
            Try
                If DisableReplicationSync Then Return

                Dim processIdPropertyName = "SqlReplicationOnInsertSyncTimeout"
                ' A relative path is resolved against the process working directory. In web
                ' environments it is replaced by the site-mapped path, and if mapping fails the
                ' relative path is kept.
                Dim configPath = "Config\ReplicationConfig.xml"

                If Utility.IsWebEnvironment() Or Utility.IsWebServiceEnvironment() Then
                    Try
                        configPath = System.Web.HttpContext.Current.Server.MapPath("/SolneZa/Config/ReplicationConfig.xml")
                    Catch
                    End Try
                End If

                If System.IO.File.Exists(configPath) Then
                    Dim processField As New XmlField()
                    processField.LoadFromFile(configPath)

                    If processField.HasValue(processIdPropertyName) Then
                        Dim processInterval As Integer = CInt(processField.GetValue(processIdPropertyName))

                        ' Without a primary key on the DataTable there is nothing to look the row
                        ' up by, so no wait happens.
                        If processInterval > 0 AndAlso row.Table.PrimaryKey IsNot Nothing AndAlso
                           row.Table.PrimaryKey.Length > 0 Then
                            Dim sbWhere = New StringBuilder($"SELECT COUNT(*) FROM {tableName} WHERE ")
                            Dim count As Integer
                            Dim value As Object

                            For count = 0 To row.Table.PrimaryKey.Length - 1
                                If count > 0 Then sbWhere.Append(" AND ")

                                Dim primaryKeyValue As DataColumn = row.Table.PrimaryKey(count)
                                Dim valueQuoted As String = String.Empty

                                value = row(primaryKeyValue.ColumnName)
                                ' Key values are rendered by type. Strings are quoted after
                                ' PrepareSqlValue, Integer, Long and UInteger are written as they
                                ' are, and DateTime uses the provider's date delimiters. Any other
                                ' key type throws, and the outer Catch logs it.
                                If value.GetType().Equals(GetType(String)) Then 'String
                                    valueQuoted =
                                        $"{StringQuote}{PrepareSqlValue(CStr(value))}{StringQuote}"
                                ElseIf TypeOf value Is Integer OrElse TypeOf value Is Long OrElse TypeOf value Is UInteger _
                                    Then
                                    valueQuoted = CStr(value)
                                ElseIf TypeOf value Is DateTime Then
                                    valueQuoted = $"{DateTimeStartQuote}{CDate(value).ToString(DateTimeFormat)}{DateTimeEndQuote}"
                                Else
                                    Throw New NotImplementedException("Conversion type of value to SQL type is not implemented yet: " & value.GetType().ToString())
                                End If

                                sbWhere.AppendFormat("{0}={1}", QuoteColumnName(primaryKeyValue.ColumnName), valueQuoted)
                            Next

                            Dim sql = sbWhere.ToString()

                            Dim success = False
                            Dim sw = Stopwatch.StartNew()
                            ' The loop tests the time at the bottom, so the lookup runs at least
                            ' once even when the timeout is very small.
                            Do
                                If CInt(Execute(sql).Rows(0).Item(0)) > 0 Then
                                    success = True
                                    Exit Do
                                Else
                                    Threading.Thread.Sleep(50)
                                End If
                            Loop While sw.ElapsedMilliseconds <= processInterval

                            If Not success Then
                                Throw New Exception($"Sync-Timeout after {sw.Elapsed.TotalSeconds} seconds: {sql}")
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Plain inserts never use the provider's ignore-duplicates prefix.
        ''' </summary>
        Private Function ExecuteSqlInsertCommand(ByVal tableName As String, ByVal row As DataRow) As String
            Return ExecuteSqlInsertCommand(tableName, row, False)
        End Function

        ''' <summary>
        ''' Builds one INSERT with every column of the row's table, in table order, and renders each
        ''' value by its exact runtime type. Example: columns Id (Integer 5) and Name (String) give
        ''' "INSERT INTO t(Id,Name)VALUES(5,'...')", where the quoted part is the PrepareSqlValue
        ''' result.
        ''' </summary>
        Private Function ExecuteSqlInsertCommand(ByVal tableName As String, ByVal row As DataRow,
                                                 ByVal ignoreDuplicates As Boolean) As String
            Dim i As Integer
            Dim sqlBuilder As New StringBuilder

            ' The provider's InsertIgnorePrefix replaces the word INSERT only when duplicates
            ' should be ignored and the provider reports that it supports this.
            If ignoreDuplicates = True And SupportsInsertIgnore = True Then
                sqlBuilder.AppendFormat("{0} INTO {1}(", InsertIgnorePrefix, tableName)
            Else
                sqlBuilder.AppendFormat("INSERT INTO {0}(", tableName)
            End If

            For i = 0 To row.Table.Columns.Count - 1
                If i > 0 Then sqlBuilder.Append(",")
                sqlBuilder.Append(QuoteColumnName(row.Table.Columns(i).ColumnName))
            Next
            sqlBuilder.Append(")VALUES(")
            For i = 0 To row.Table.Columns.Count - 1
                If i > 0 Then sqlBuilder.Append(",")

                ' Only String, DateTime, Integer, UInteger, Long, ULong, Double and DBNull are
                ' handled. Any other type, such as Decimal or Boolean, throws
                ' NotImplementedException before any SQL is sent.
                If row.Item(i).GetType().Equals(GetType(String)) Then 'String
                    sqlBuilder.AppendFormat("{0}{1}{0}", StringQuote, PrepareSqlValue(CStr(row.Item(i))))
                ElseIf row.Item(i).GetType().Equals(GetType(DateTime)) Then 'Date
                    ' Dates use the invariant culture, so the separators in DateTimeFormat do not
                    ' change with the thread culture.
                    sqlBuilder.AppendFormat(
                        "{0}{1}{2}", DateTimeStartQuote,
                        CDate(row.Item(i)).ToString(DateTimeFormat,
                                                    CultureInfo.InvariantCulture.DateTimeFormat),
                        DateTimeEndQuote)
                ElseIf row.Item(i).GetType().Equals(GetType(Integer)) Then 'Integer
                    sqlBuilder.Append(row.Item(i))
                ElseIf row.Item(i).GetType().Equals(GetType(UInteger)) Or row.Item(i).GetType().Equals(GetType(Long)) _
                    Or
                    row.Item(i).GetType().Equals(GetType(Long)) Or row.Item(i).GetType().Equals(GetType(ULong)) Then _
                    'Int64
                    sqlBuilder.Append(row.Item(i))
                ElseIf row.Item(i).GetType().Equals(GetType(Double)) Then 'Double
                    ' The invariant culture makes the decimal separator a "." on every thread
                    ' culture.
                    sqlBuilder.Append(CDbl(row.Item(i)).ToString(CultureInfo.InvariantCulture))
                ElseIf row.Item(i).GetType().Equals(GetType(DBNull)) Then
                    sqlBuilder.Append(NullValue)
                Else
                    Throw New NotImplementedException(
                        "Conversion type of value to SQL type is not implemented yet: " &
                        row.Item(i).GetType().ToString())
                End If
            Next

            sqlBuilder.Append(")"c)
            Return sqlBuilder.ToString
        End Function

        Public Overridable Function InsertOrUpdateIfExists(ByVal tableName As String, ByVal row As DataRow,
                                                           ByVal where As WhereList) As Integer Implements _
            IDatabaseProvider.InsertOrUpdateIfExists
            ' The base class always throws, so each provider has to supply its own upsert.
            Throw New NotImplementedException("Please overload this function in the child class!")
        End Function

        ''' <summary>
        ''' Decides whether Update should write a column. A row without an original version, for
        ''' example a newly added row, raises VersionNotFoundException and counts as modified. Both
        ''' values DBNull means unchanged, and only one being DBNull means changed. Otherwise Equals
        ''' decides, so an original of 5 and a current of 5 gives False, while an original of DBNull
        ''' and a current of 3 gives True.
        ''' </summary>
        Private Function ColumnHasBeenModified(ByVal row As DataRow, ByVal columnIndex As Integer) As Boolean
            Try
                Dim OriginalValue = row.Item(columnIndex, DataRowVersion.Original)
                Dim CurrentValue = row.Item(columnIndex, DataRowVersion.Current)

                If OriginalValue Is Nothing And CurrentValue Is Nothing Then Return False
                If (IsDBNull(OriginalValue) = True) And (IsDBNull(CurrentValue) = True) Then Return False

                If OriginalValue Is Nothing Then Return True
                If IsDBNull(OriginalValue) = True Then Return True

                If CurrentValue Is Nothing Then Return True
                If IsDBNull(CurrentValue) = True Then Return True

                If Not OriginalValue.Equals(CurrentValue) Then Return True

                Return False
            Catch ex As System.Data.VersionNotFoundException
                Return True
            End Try
        End Function

        ''' <summary>
        ''' Builds "UPDATE table SET ..." from the columns that are both listed in columns and
        ''' modified since the row's original version. It returns 0 without sending anything when no
        ''' such column exists. Example: a row loaded through Execute whose Name changed gives
        ''' "UPDATE t SET Name='...' WHERE (...)". In background mode the statement is queued and 1
        ''' is returned.
        ''' </summary>
        Public Overridable Function Update(ByVal tableName As String, ByVal Row As DataRow, ByVal columns As ColumnList,
                                           ByVal where As WhereList) As Integer _
            Implements IDatabaseProvider.Update
#Region "Update SQL Code Construction"

            Dim i As Integer
            Dim sqlUpdateCommand As String = $"UPDATE {tableName} SET "
            Dim sqlColumnValues As String = String.Empty
            Dim sqlWhere As String

            Dim ColumnsUpdatedCount As Integer = 0

            If Row.Table.Columns.Count = 0 Then
                Throw New Exception("The given datatable doesn't contain any columns.")
            End If

            For i = 0 To (Row.Table.Columns.Count - 1)
                If columns.Contains(Row.Table.Columns(i).ColumnName) Then
                    If ColumnHasBeenModified(Row, i) = True Then
                        If Not sqlColumnValues = String.Empty Then
                            sqlColumnValues &= ","
                        End If

                        If Row.Item(i).GetType().Equals(GetType(String)) Then 'String
                            sqlColumnValues &=
                                $"{QuoteColumnName(Row.Table.Columns(i).ColumnName)}={StringQuote}{PrepareSqlValue(CStr(Row.Item(i)))}{StringQuote}"
                        ElseIf Row.Item(i).GetType().Equals(GetType(DateTime)) Then 'Date
                            sqlColumnValues &=
                                $"{QuoteColumnName(Row.Table.Columns(i).ColumnName)}={DateTimeStartQuote}{CDate(Row.Item(i)).ToString(DateTimeFormat, CultureInfo.InvariantCulture.DateTimeFormat)}{DateTimeEndQuote}"
                        ElseIf Row.Item(i).GetType().Equals(GetType(Integer)) Then 'Integer
                            sqlColumnValues &= $"{QuoteColumnName(Row.Table.Columns(i).ColumnName)}={Row.Item(i).ToString}"
                        ElseIf Row.Item(i).GetType().Equals(GetType(UInteger)) Or
                               Row.Item(i).GetType().Equals(GetType(Long)) Or
                               Row.Item(i).GetType().Equals(GetType(Long)) _
                            Or Row.Item(i).GetType().Equals(GetType(ULong)) Then
                            sqlColumnValues &= $"{QuoteColumnName(Row.Table.Columns(i).ColumnName)}={Row.Item(i).ToString}"
                        ElseIf Row.Item(i).GetType().Equals(GetType(Double)) Then 'Double
                            ' The format keeps at least one and at most ten decimal places, and
                            ' shows every integer digit. 3 becomes "3.0" and 2.25 becomes "2.25".
                            sqlColumnValues &=
                                $"{QuoteColumnName(Row.Table.Columns(i).ColumnName)}={CDbl(Row.Item(i)).ToString("############0.0#########", CultureInfo.InvariantCulture)}"
                        ElseIf Row.Item(i).GetType().Equals(GetType(DBNull)) Then
                            sqlColumnValues &= $"{QuoteColumnName(Row.Table.Columns(i).ColumnName)}={NullValue}"
                        Else
                            Throw New NotImplementedException(
                                "Conversion type of value to SQL type is not implemented yet: " &
                                Row.Item(i).GetType().ToString())
                        End If

                        ColumnsUpdatedCount += 1
                    End If
                End If
            Next

            If ColumnsUpdatedCount = 0 Then Return 0

            ' A Nothing or empty WhereList yields no WHERE clause, so the UPDATE then applies to
            ' every row of the table.
            sqlWhere = BuildWhere(New StringBuilder, where).ToString()
            If Not sqlWhere = String.Empty Then
                sqlWhere = " WHERE " & sqlWhere
            End If
#End Region

            Dim Sql As String = sqlUpdateCommand & sqlColumnValues & sqlWhere
            If EnableBackGroundUpdates Then
                Dim PageLoadVariables As Hashtable = Utility.PageLoadVariables
                Dim processList As List(Of String) = Nothing

                If PageLoadVariables.Contains("SqlQueries") Then
                    processList = CType(PageLoadVariables.Item("SqlQueries"), List(Of String))
                Else
                    processList = New List(Of String)
                End If
                processList.Add(Sql)

                PageLoadVariables.Item("SqlQueries") = processList
                Return 1
            Else
                Return ExecuteNonQuery(Sql)
            End If
        End Function

        Public Overridable Function Update(ByVal tableName As String, ByVal row As DataRow,
                                           ByVal where As WhereList) As Integer Implements IDatabaseProvider.Update
            ' Lists every column of the row's table, so any column whose value changed is written.
            Dim tmpColumnList As New ColumnList
            Dim columnItem As DataColumn
            For Each columnItem In row.Table.Columns
                tmpColumnList.Add(columnItem.ColumnName)
            Next
            Return Update(tableName, row, tmpColumnList, where)
        End Function

        ''' <summary>Deletes a single database row or multiple depending on where clause.</summary>
        Public Overridable Function Delete(ByVal tableName As String, ByVal where As WhereList) As Integer Implements _
            IDatabaseProvider.Delete
            ' Nothing and empty condition lists are rejected, so a bare "DELETE FROM table" is
            ' never built from an empty list. Unlike Insert and Update, Delete always runs at
            ' once, even in background mode.
            If where Is Nothing Then Throw New System.ArgumentNullException("where")
            If where.Count = 0 Then Throw New ArgumentOutOfRangeException("where.Count")

            Dim sqlWhere = BuildWhere(New StringBuilder, where).ToString()
            If Not sqlWhere = String.Empty Then sqlWhere = " WHERE " & sqlWhere

            Dim sql As String = "DELETE FROM " & tableName & sqlWhere
            Return ExecuteNonQuery(sql)
        End Function

        ''' <summary>Select the full datatable data.</summary>
        Public Overridable Function TableSelect(ByVal tables As TableList,
                                                ByVal where As WhereList) As DataTable Implements _
            IDatabaseProvider.TableSelect

            ' Selects every column with "*", without DISTINCT and without ORDER BY.
            Dim selectInfo As SelectInfo
            selectInfo.Distinct = False

            Dim columns As New ColumnList
            Dim columnItem As New ColumnInfo
            columnItem.ColumnName = "*"
            columns.Add(columnItem)
            Dim order As New OrderList

            Return TableSelect(selectInfo, columns, tables, where, order)
        End Function

        ''' <summary>
        ''' Appends SELECT, then FROM. It remembers the length before calling BuildWhere, and if
        ''' BuildWhere appended anything, " WHERE " is inserted at that point. Example: "SELECT *
        ''' FROM t" followed by "(Id=1)" becomes "SELECT * FROM t WHERE (Id=1)", and ORDER BY comes
        ''' last.
        ''' </summary>
        Public Overridable Function TableSelect(ByVal selectInfo As SelectInfo, ByVal selectColumns As ColumnList,
                                                ByVal tables As TableList, ByVal where As WhereList,
                                                ByVal order As OrderList) As DataTable _
            Implements IDatabaseProvider.TableSelect

            Dim sql = New StringBuilder
            BuildSelect(sql, selectInfo, selectColumns)
            BuildFrom(sql, tables)

            Dim lengthBeforeWhere = sql.Length

            BuildWhere(sql, where)

            If Not sql.Length = lengthBeforeWhere Then
                sql.Insert(lengthBeforeWhere, " WHERE ")
            End If

            BuildOrder(sql, order)

            Return Execute(sql.ToString)
        End Function

        ''' <summary>
        ''' Grouped variant. BuildWhereGroups returns the finished condition text, which gets "
        ''' WHERE " in front of it only when it is not empty.
        ''' </summary>
        Public Function TableSelect(ByVal selectInfo As SelectInfo, ByVal selectColumns As ColumnList,
                                    ByVal tables As TableList, ByVal whereGroups As WhereGroups,
                                    ByVal order As OrderList) As DataTable Implements IDatabaseProvider.TableSelect
            Dim sqlBuilder As New StringBuilder
            Dim where As String = BuildWhereGroups(whereGroups)

            If Not where = String.Empty Then
                where = $" WHERE {where}"
            End If
            BuildSelect(sqlBuilder, selectInfo, selectColumns)
            BuildFrom(sqlBuilder, tables)
            sqlBuilder.Append(where)
            BuildOrder(sqlBuilder, order)
            Return Execute(sqlBuilder.ToString)
        End Function

        Public Overridable Function TableSelect(ByVal selectColumns As ColumnList, ByVal tables As TableList,
                                                ByVal where As WhereList, ByVal order As OrderList) As DataTable _
            Implements IDatabaseProvider.TableSelect
            ' Uses a default SelectInfo and passes everything else through unchanged.
            Return TableSelect(New SelectInfo, selectColumns, tables, where, order)
        End Function

        Public Overridable Function TableSelect(ByVal selectColumns As ColumnList, ByVal tables As TableList,
                                                ByVal where As WhereList) As DataTable Implements _
            IDatabaseProvider.TableSelect
            Dim selectInfo As New SelectInfo
            Dim order As New OrderList
            Return TableSelect(selectInfo, selectColumns, tables, where, order)
        End Function

        ''' <summary>
        ''' Writes " FROM " followed by the comma-separated table names, each with its alias when
        ''' one is set. An empty list writes nothing.
        ''' </summary>
        Protected Overridable Function BuildFrom(ByVal sqlbuilder As System.Text.StringBuilder,
                                                 ByVal tables As TableList) As System.Text.StringBuilder
            Dim builder = sqlbuilder
            If tables.Count > 0 Then
                builder.Append(" FROM ")
            End If

            Dim count = 0
            For Each table In tables
                If count > 0 Then
                    builder.Append(",")
                End If

                builder.Append(table.TableName)
                If Not String.IsNullOrEmpty(table.Alias) Then
                    builder.AppendFormat(" {0}", table.Alias)
                End If
                count += 1
            Next

            Return builder
        End Function

        ''' <summary>
        ''' Appends the list's conditions, joined by its operator in upper case and wrapped in one
        ''' pair of parentheses. Entries whose column name is Nothing are skipped. Example: an AND
        ''' list of Id Equal 5 and Name Like "a%" gives "(Id=5 AND Name LIKE 'a%')". An empty list
        ''' leaves the builder untouched, which is how TableSelect detects that there are no
        ''' conditions.
        ''' </summary>
        Protected Overridable Function BuildWhere(ByVal sqlbuilder As System.Text.StringBuilder,
                                                  ByVal where As WhereList) As System.Text.StringBuilder
            If where Is Nothing OrElse where.Count = 0 Then
                Return sqlbuilder
            End If

            Dim builder = sqlbuilder

            ' The opening parenthesis is written only when at least one entry is usable, and the
            ' matching close at the end depends on the same flag.
            Dim foundWhere = False
            For Each whereInfo In where
                If whereInfo.Column.ColumnName IsNot Nothing Then
                    foundWhere = True
                    builder.Append("("c)
                    Exit For
                End If
            Next

            ' The length is taken after the "(" has been written, so the first condition gets no
            ' AND or OR in front and each later one does.
            Dim length = sqlbuilder.Length
            For Each whereInfo In where
                If whereInfo.Column.ColumnName IsNot Nothing Then
                    If builder.Length > length Then builder.AppendFormat(" {0} ", where.Operator.ToString.ToUpper)
                    Dim operatorValue As String = String.Empty
                    Select Case whereInfo.ColumnOperator
                        Case ColumnOperator.Equal
                            ' Comparing with a Nothing value and no function gives "col is NULL"
                            ' instead of "col=NULL". The Different operator gives "is not" in the
                            ' same way.
                            If whereInfo.ColumnValue.ColumnName Is Nothing And
                               whereInfo.ColumnValue.Command = SqlFunction.None Then
                                operatorValue = " is "
                            Else
                                operatorValue = "="
                            End If
                        Case ColumnOperator.GreaterThan
                            operatorValue = ">"
                        Case ColumnOperator.GreaterOrEqualTo
                            operatorValue = ">="
                        ' For In and NotIn, the value's ColumnInfoToString output supplies the
                        ' parenthesized list, for example "Id IN(1,2)". The table forms put the
                        ' value text inside the list unchanged.
                        Case ColumnOperator.In _
                            , ColumnOperator.TableIn
                            operatorValue = " IN"
                        Case ColumnOperator.NotIn _
                            , ColumnOperator.TableNotIn
                            operatorValue = " NOT IN"
                        Case ColumnOperator.TableEqual
                            operatorValue = "="
                        Case ColumnOperator.TableDifferent
                            operatorValue = "<>"
                        Case ColumnOperator.Different
                            If whereInfo.ColumnValue.ColumnName Is Nothing And
                               whereInfo.ColumnValue.Command = SqlFunction.None Then
                                operatorValue = " is not "
                            Else
                                operatorValue = "<>"
                            End If
                        Case ColumnOperator.LowerThan
                            operatorValue = "<"
                        Case ColumnOperator.LowerOrEqualTo
                            operatorValue = "<="
                        Case ColumnOperator.Like
                            operatorValue = " LIKE "
                        Case ColumnOperator.NotLike
                            operatorValue = " NOT LIKE "
                        Case Else
                            Throw New NotImplementedException("Left side value of where operator is not implemented: " &
                                                              whereInfo.ColumnOperator.ToString)
                    End Select

                    ' A plain column name goes through QuoteColumnName. Columns with a function or
                    ' a format flag are rendered by ColumnInfoToString instead.
                    If whereInfo.Column.Command = SqlFunction.None _
                        And Not whereInfo.Column.FormatDateTime _
                        And Not whereInfo.Column.FormatNumeric _
                        And Not whereInfo.Column.FormatString Then
                        If whereInfo.Column.ColumnName IsNot Nothing Then
                            builder.Append(QuoteColumnName(whereInfo.Column.ColumnName.ToString)).Append(operatorValue)
                        Else
                            builder.Append(NullValue).Append(operatorValue)
                        End If
                    Else
                        ColumnInfoToString(builder, whereInfo.Column, ColumnOperator.Equal).Append(operatorValue)
                    End If

                    ' The table operators compare against another column or a subquery. Their
                    ' right side is appended as raw text, without quoting or value formatting.
                    If whereInfo.ColumnOperator = ColumnOperator.TableEqual Or
                       whereInfo.ColumnOperator = ColumnOperator.TableIn Or
                       whereInfo.ColumnOperator = ColumnOperator.TableNotIn Then
                        If whereInfo.ColumnValue.ColumnName IsNot Nothing Then
                            builder.Append(whereInfo.ColumnValue.ColumnName.ToString)
                        Else
                            builder.Append(NullValue)
                        End If
                    ElseIf whereInfo.ColumnOperator = ColumnOperator.In Or
                           whereInfo.ColumnOperator = ColumnOperator.NotIn Then
                        ColumnInfoToString(builder, whereInfo.ColumnValue, whereInfo.ColumnOperator)
                    Else
                        ColumnInfoToString(builder, whereInfo.ColumnValue, whereInfo.ColumnOperator)
                    End If

                    ' Hook for providers to add text after the right-hand value. The base version
                    ' adds nothing.
                    builder.Append(AppendRightWhere(whereInfo.ColumnOperator, whereInfo.ColumnValue.ColumnName))
                End If
            Next

            If foundWhere = True Then
                builder.Append(")"c)
            End If
            Return builder
        End Function

        ''' <summary>
        ''' A column name as the statements write it. Providers whose engine reserves words that the
        ''' objects use as column names (xpermissions.key) quote it; the default writes it as it is.
        ''' </summary>
        Protected Overridable Function QuoteColumnName(ByVal columnName As String) As String
            ' Used for plain column names in INSERT column lists, UPDATE SET, WHERE, SELECT and
            ' ORDER BY. Aggregate arguments and raw right-hand sides of the table operators do not
            ' go through it.
            Return columnName
        End Function

        Protected Overridable Function AppendRightWhere(ByVal columnOperator As ColumnOperator, ByVal rightValue As Object) _
            As _
            String
            Return String.Empty
        End Function

        ''' <summary>
        ''' Writes SELECT (or SELECT DISTINCT) and the comma-separated column list. currentStep
        ''' records how far it got, so that a failure is logged with its step number before it is
        ''' rethrown.
        ''' </summary>
        Protected Overridable Function BuildSelect(ByVal sqlbuilder As StringBuilder, ByVal selectInfo As SelectInfo,
                                                   ByVal selectColumns As ColumnList) As Text.StringBuilder
            Dim currentStep As Integer = 1
            Dim column As ColumnInfo

            Dim builder = sqlbuilder
            Try
                currentStep = 2
                If selectInfo.Distinct = True Then
                    builder.Append("SELECT DISTINCT ")
                Else
                    builder.Append("SELECT ")
                End If

                currentStep = 3
                Dim count As Integer
                For count = 0 To selectColumns.Count - 1
                    currentStep = 4
                    column = selectColumns.Item(count)

                    currentStep = 5
                    If count > 0 Then builder.Append(",")

                    currentStep = 6
                    ' Plain columns go through QuoteColumnName and get " as alias" when an alias
                    ' is set. Function and formatted columns go to ColumnInfoToString, which
                    ' appends the alias itself.
                    If column.Command = SqlFunction.None And
                       Not column.FormatDateTime _
                        And Not column.FormatDateTime _
                        And Not column.FormatNumeric _
                        And Not column.FormatString Then
                        currentStep = 7
                        builder.Append(QuoteColumnName(CStr(column.ColumnName)))

                        currentStep = 8
                        If Not String.IsNullOrEmpty(column.Alias) Then
                            currentStep = 9
                            builder.AppendFormat(" as {0}", column.Alias)
                            currentStep = 10
                        End If
                    Else
                        currentStep = 11
                        ColumnInfoToString(builder, column, ColumnOperator.Equal)
                        currentStep = 12
                    End If

                    currentStep = 13
                Next

                currentStep = 14
            Catch ex As Exception
                LogManager.Write($"Exception thrown at select step {currentStep}", LogType.Error)
                Throw ex
            End Try
            Return builder
        End Function

        ''' <summary>
        ''' Renders one ColumnInfo either as a literal value or as an aggregate call. For
        ''' SqlFunction.None the value is chosen in this order: Nothing, array, FormatString,
        ''' FormatNumeric, then the exact runtime type. Max, Avg, Sum and Count wrap the column name
        ''' without quoting it. Any alias is appended at the end in every case.
        ''' </summary>
        Protected Overridable Function ColumnInfoToString(ByVal sqlbuilder As StringBuilder,
                                                          ByVal columnInfo As ColumnInfo,
                                                          ByVal columnOperator As ColumnOperator) As StringBuilder
            Dim builder As StringBuilder = sqlbuilder
            Select Case columnInfo.Command
                Case SqlFunction.None
                    ' A Nothing value is written as the NULL text. For In and NotIn the text
                    ' becomes " IS " followed by the NULL text.
                    If columnInfo.ColumnName Is Nothing Then
                        Select Case columnOperator
                            Case ColumnOperator.In, ColumnOperator.NotIn
                                builder.AppendFormat(" IS {0}", NullValue)
                            Case Else
                                builder.Append(NullValue)
                        End Select
                    ElseIf columnInfo.ColumnName.GetType.IsArray Then
                        ' An array becomes "(a,b,...)". String elements are quoted, Integer
                        ' elements are written bare, and elements of any other type throw.
                        Dim valueArray As Array = CType(columnInfo.ColumnName, Array)
                        Dim count As Integer = 0

                        builder.Append("("c)
                        Dim item As Object
                        For Each item In valueArray
                            If count > 0 Then builder.Append(",")
                            If item.GetType().Equals(GetType(String)) Then 'String
                                builder = builder.Append(StringQuote).Append(PrepareSqlValue(item.ToString)).Append(
                                    StringQuote)
                            ElseIf item.GetType().Equals(GetType(Integer)) Then 'Integer
                                If IsNumeric(item) Then
                                    builder.Append(PrepareSqlValue(item.ToString))
                                Else
                                    Throw New System.Exception(
                                        "The value parameter object passed to the TableSelect doesn't implement any numeric type and is not a numeric string.")
                                End If
                            Else
                                Throw New NotImplementedException(
                                    "Conversion type of value to SQL type is not implemented yet: " &
                                    columnInfo.ColumnName.GetType().ToString)
                            End If
                            count += 1
                        Next
                        builder.Append(")"c)
                    ElseIf columnInfo.FormatString Then
                        builder.Append(StringQuote).Append(PrepareSqlValue(columnInfo.ColumnName.ToString())).Append(
                            StringQuote)
                    ElseIf columnInfo.FormatNumeric Then
                        ' IsNumeric also accepts numeric strings, so "42" marked FormatNumeric is
                        ' written without quotes as 42.
                        If IsNumeric(columnInfo.ColumnName) Then
                            builder.Append(PrepareSqlValue(columnInfo.ColumnName.ToString()))
                        Else
                            Throw New System.Exception(
                                "The value parameter object passed to the TableSelect doesn't implement any numeric type and is not a numeric string.")
                        End If
                    Else
                        ' Values marked FormatDateTime always throw here. Dates reach the SQL
                        ' through the runtime-type branch below.
                        If columnInfo.FormatDateTime Then
                            Throw New NotImplementedException("Currently not implemented.. todo")
                        End If
                        If columnInfo.ColumnName.GetType().Equals(GetType(String)) Then
                            builder.Append(StringQuote).Append(PrepareSqlValue(columnInfo.ColumnName.ToString())).
                                Append(StringQuote)
                        ElseIf columnInfo.ColumnName.GetType().Equals(GetType(Integer)) Then
                            builder.Append(PrepareSqlValue(columnInfo.ColumnName.ToString()))
                        ElseIf columnInfo.ColumnName.GetType().Equals(GetType(UInteger)) Or
                               columnInfo.ColumnName.GetType().Equals(GetType(Long)) Or
                               columnInfo.ColumnName.GetType().Equals(GetType(Long)) Or
                               columnInfo.ColumnName.GetType().Equals(GetType(ULong)) Then
                            builder.Append(PrepareSqlValue(columnInfo.ColumnName.ToString()))
                        ElseIf columnInfo.ColumnName.GetType().Equals(GetType(DateTime)) Then
                            builder.Append(
                                $"{DateTimeStartQuote}{CDate(columnInfo.ColumnName).ToString(DateTimeFormat, CultureInfo.InvariantCulture.DateTimeFormat)}{DateTimeEndQuote}")
                        Else
                            Throw New NotImplementedException(
                                "Conversion type of value to SQL type is not implemented yet: " &
                                columnInfo.ColumnName.GetType().ToString)
                        End If
                    End If
                Case SqlFunction.Max
                    builder.AppendFormat("MAX({0})", columnInfo.ColumnName.ToString())
                Case SqlFunction.Avg
                    builder.AppendFormat("AVG({0})", columnInfo.ColumnName.ToString())
                Case SqlFunction.Sum
                    builder.AppendFormat("SUM({0})", columnInfo.ColumnName.ToString())
                Case SqlFunction.Count
                    builder.AppendFormat("COUNT({0})", columnInfo.ColumnName)
                Case Else
                    Throw New NotImplementedException(
                        $"Select command not implemented, please use another approach: {columnInfo.Command}")
            End Select

            ' The alias is appended after any kind of value or function, for example "COUNT(Id) as
            ' total".
            If columnInfo.Alias IsNot Nothing AndAlso Not columnInfo.Alias.Trim.Equals(String.Empty) Then
                builder.AppendFormat(" as {0}", columnInfo.Alias)
            End If

            Return builder
        End Function

        ''' <summary>
        ''' Writes " ORDER BY " followed by the comma-separated columns. Ascending gives ASC and any
        ''' other direction gives DESC. Nothing or an empty list adds nothing.
        ''' </summary>
        Protected Overridable Function BuildOrder(ByVal sqlbuilder As StringBuilder,
                                                  ByVal order As OrderList) As Text.StringBuilder
            If order Is Nothing Then Return sqlbuilder

            Dim builder = sqlbuilder
            If order.Count > 0 Then builder.Append(" ORDER BY ")
            Dim length = builder.Length
            For Each currentItem In order
                Dim orderInfo As OrderInfo = CType(currentItem, OrderInfo)
                If builder.Length > length Then builder.Append(",")

                If orderInfo.Column.Command = SqlFunction.None _
                    And Not orderInfo.Column.FormatDateTime _
                    And Not orderInfo.Column.FormatNumeric _
                    And Not orderInfo.Column.FormatString Then
                    builder.Append(QuoteColumnName(orderInfo.Column.ColumnName.ToString()))
                Else
                    ColumnInfoToString(builder, orderInfo.Column, ColumnOperator.Equal)
                End If
                Select Case orderInfo.Direction
                    Case OrderDirection.Ascending
                        builder.Append(" ASC")
                    Case Else
                        builder.Append(" DESC")
                End Select
            Next
            Return builder
        End Function

#End Region

#Region "Public Methods - Shared"

        ''' <summary>
        ''' Registers a provider for the calling thread in an app-domain dictionary keyed by managed
        ''' thread ID. The provider is created with autoDisconnect False. Until
        ''' DisconnectThreadConnection runs, CreateDatabaseManager returns this same instance on
        ''' that thread, and its Disconnect keeps the connection open. Returns False when the thread
        ''' already has one.
        ''' </summary>
        Public Shared Function CreateDatabaseManagerForThread() As Boolean
            Dim connections =
                    CType(AppDomain.CurrentDomain.GetData("TCAThreadConnections"),
                          Dictionary(Of Integer, IDatabaseProvider))

            If connections Is Nothing Then
                connections = New Dictionary(Of Integer, IDatabaseProvider)
                AppDomain.CurrentDomain.SetData("TCAThreadConnections", connections)
            End If

            SyncLock connections
                If connections.ContainsKey(Threading.Thread.CurrentThread.ManagedThreadId) Then
                    Return False
                End If

                Dim db = CreateDatabaseManager(False)
                db.IsThreadConnection = True
                connections(Threading.Thread.CurrentThread.ManagedThreadId) = db

                Return True
            End SyncLock
        End Function

        ''' <summary>
        ''' Returns the provider registered for the current thread when there is one, and the
        ''' autoDisconnect argument is then ignored. Otherwise it creates the class named in the
        ''' "DatabaseClass" app setting, passing autoDisconnect to its constructor. Type.GetType
        ''' with True throws when that class cannot be found.
        ''' </summary>
        Public Shared Function CreateDatabaseManager(ByVal autoDisconnect As Boolean) As IDatabaseProvider
            Dim connections =
                    CType(AppDomain.CurrentDomain.GetData("TCAThreadConnections"),
                          Dictionary(Of Integer, IDatabaseProvider))

            If connections IsNot Nothing Then
                SyncLock connections
                    If connections.ContainsKey(Threading.Thread.CurrentThread.ManagedThreadId) Then
                        Return connections.Item(Threading.Thread.CurrentThread.ManagedThreadId)
                    End If
                End SyncLock
            End If

            Dim database As IDatabaseProvider =
                    CType(Activator.CreateInstance(Type.GetType(Utility.AppSettings.Get("DatabaseClass"), True),
                                                   System.Reflection.BindingFlags.Default, Nothing, New Object() {autoDisconnect},
                                                   Nothing), IDatabaseProvider)

            ' When "MasterWebService" is set, the decrypted value must parse as a URI that carries
            ' "user:password", and the created class must derive from DatabaseManager for the cast
            ' to work.
            If Not String.IsNullOrEmpty(Utility.AppSettings.Get("MasterWebService")) Then
                Dim dbmanager = CType(database, DatabaseManager)
                dbmanager.UseMasterWebService = True
                dbmanager.MasterWebServiceUrl = New Uri(Encryption.DecryptString128Bit(Utility.AppSettings.Get("MasterWebService")))
            End If

            Return database
        End Function

        Public Shared Function CreateCustomSqliteConnection(ByVal dbFile As String,
                                                            ByVal autoDisconnect As Boolean) As IDatabaseProvider
            ' Same as the three-argument version, with no extra connection parameters.
            Return CreateCustomSqliteConnection(dbFile, String.Empty, autoDisconnect)
        End Function

        ''' <summary>Custom SqliteDatabase Creation, ignores global setting.</summary>
        Public Shared Function CreateCustomSqliteConnection(ByVal dbFile As String, ByVal additionalParameters As String,
                                                            ByVal autoDisconnect As Boolean) As IDatabaseProvider
            ' Creates the SqliteDatabase provider by type name, whatever the "DatabaseClass" and
            ' "MasterWebService" settings say, and connects it at once.
            Dim result As IDatabaseProvider =
                    CType(Activator.CreateInstance(Type.GetType("SolneZa.SDK.Database.SqliteDatabase", True),
                                                   System.Reflection.BindingFlags.Default, Nothing, New Object() {autoDisconnect},
                                                   Nothing), IDatabaseProvider)
            ' The extra parameters go in front of DataSource, so they need their own trailing ";".
            ' For example, "Pooling=True;" gives
            ' "UseUTF16Encoding=True;Pooling=True;DataSource=file;".
            result.Connect(String.Format("UseUTF16Encoding=True;{1}DataSource={0};", dbFile, additionalParameters))
            Return result
        End Function

        Public Shared Function CreateDatabaseManager() As IDatabaseProvider
            ' The parameterless form disconnects after each statement by default.
            Return CreateDatabaseManager(True)
        End Function

#End Region

#Region "Public Methods - Protected"

        ''' <summary>
        ''' Copies a reader into a new DataSet with one table. Columns come from the schema table,
        ''' and each row is accepted as unchanged so Update can later compare original and current
        ''' values. On any error it logs, sets LastError and returns Nothing, which Execute then
        ''' turns into a DatabaseException.
        ''' </summary>
        Protected Function ConvertDataReaderToDataSet(ByVal reader As IDataReader) _
            As DataSet Implements IDatabaseProvider.ConvertDataReaderToDataSet
            Try
                Dim resultDataSet As New DataSet
                ' The stopwatch times only GetSchemaTable, and that time is what the "Schema
                ' Generation" debug message reports.
                Dim sw = System.Diagnostics.Stopwatch.StartNew()

                Dim schemaTable = reader.GetSchemaTable()
                sw.Stop()

                Dim resultTable As New DataTable
                Dim Row As DataRow
                Dim I As Integer
                Dim ColumnName As String
                Dim ColumnType As Type

                For I = 0 To schemaTable.Rows.Count - 1
                    Dim ColumnDataRow As DataRow = schemaTable.Rows(I)

                    ColumnName = CStr(ColumnDataRow.Item("ColumnName"))

                    ' A column name containing "." is replaced by "Column" plus its position, so
                    ' "t.Id" at position 3 becomes "Column3".
                    If ColumnName.IndexOf(".") <> -1 Then
                        ColumnName = "Column" & I.ToString
                    End If

                    ColumnType = CType(ColumnDataRow.Item("DataType"), Type)

                    ' Char columns are stored as String columns.
                    If ColumnType Is GetType(System.Char) Then
                        ColumnType = GetType(System.String)
                    End If

                    ' Repeated names get a number appended to them. A third column "Id", after
                    ' "Id" and "Id1" already exist, tries "Id1" and then settles on "Id2".
                    Dim duplicate = 1
                    Dim sourceColumnName As String = ColumnName
                    Do Until Not resultTable.Columns.Contains(ColumnName)
                        ColumnName = sourceColumnName & "" & duplicate.ToString()
                        duplicate += 1
                    Loop

                    Dim tableColumn = New DataColumn(ColumnName, ColumnType)
                    resultTable.Columns.Add(tableColumn)
                Next

                resultDataSet.Tables.Add(resultTable)

                While reader.Read()
                    Row = resultTable.NewRow
                    For I = 0 To reader.FieldCount - 1
                        ' DateTime values are tagged as UTC. With ConvertRetrievedDatesToLocal
                        ' set, non-null values are also converted to the current time zone. DBNull
                        ' values are stored as they are.
                        If resultTable.Columns(I).DataType Is GetType(DateTime) Then
                            If ConvertRetrievedDatesToLocal AndAlso Not IsDBNull(reader.GetValue(I)) Then
                                Row.Item(I) =
                                    Dates.UniversalTimeToCurrentTimeZone(
                                        DateTime.SpecifyKind(CDate(reader.GetValue(I)), DateTimeKind.Utc))
                            Else
                                Dim databaseDateTimeValue = reader.GetValue(I)
                                If IsDBNull(databaseDateTimeValue) Then
                                    Row.Item(I) = databaseDateTimeValue
                                Else
                                    Row.Item(I) = DateTime.SpecifyKind(CDate(reader.GetValue(I)), DateTimeKind.Utc)
                                End If
                            End If
                        Else
                            Row.Item(I) = reader.GetValue(I)
                        End If
                    Next
                    resultTable.Rows.Add(Row)
                    ' Without AcceptChanges the row would have no original version.
                    ' ColumnHasBeenModified would then treat every column as changed, and Update
                    ' would write them all.
                    Row.AcceptChanges()
                End While

                ' The reader is closed here, so the IsClosed check in Execute finds it already
                ' closed.
                reader.Close()
                WriteSqlDebugMessage(
                    $"Schema Generation: {sw.Elapsed.TotalSeconds} sec for {resultDataSet.Tables(0).Rows.Count} rows.")

                Return resultDataSet
            Catch ex As Exception
                LastError = ex
                LogManager.WriteError(ex)
            End Try
            Return Nothing
        End Function

#End Region

        Public Function TableSelect(ByVal selectColumns As ColumnList, ByVal tables As TableList,
                                    ByVal whereGroups As WhereGroups) As DataTable _
            Implements IDatabaseProvider.TableSelect
            ' Grouped select without ORDER BY.
            Dim selectInfo As New SelectInfo
            selectInfo.Distinct = False

            Return TableSelect(selectInfo, selectColumns, tables, whereGroups, New OrderList)
        End Function

        Public Function TableSelect(ByVal selectColumns As ColumnList, ByVal tables As TableList,
                                    ByVal whereGroups As WhereGroups, ByVal order As OrderList) As DataTable _
            Implements IDatabaseProvider.TableSelect
            Dim selectInfo As New SelectInfo
            selectInfo.Distinct = False
            Return TableSelect(selectInfo, selectColumns, tables, whereGroups, order)
        End Function

        Public Function TableSelect(ByVal tables As TableList, ByVal whereGroups As WhereGroups) As DataTable Implements _
            IDatabaseProvider.TableSelect
            Dim columns As New ColumnList
            ' Grouped select of every column, using "*".
            columns.Add("*")
            Return TableSelect(columns, tables, whereGroups, New OrderList)
        End Function

        ''' <summary>
        ''' Builds the WHERE text for several groups. It first removes empty groups from the
        ''' caller's collection in place, going backwards so that RemoveAt does not shift the
        ''' indexes still to be visited. A group counts as empty when it has no lists or when its
        ''' first list has no entries. Example: two groups giving "(a=1)" and "(b=2)" with OR become
        ''' "((a=1) OR (b=2))".
        ''' </summary>
        Protected Overridable Function BuildWhereGroups(ByVal whereGroups As WhereGroups) As String
            If whereGroups Is Nothing OrElse whereGroups.Count.Equals(0) Then
                Return String.Empty
            End If

            Dim groupIndex As Integer
            For groupIndex = whereGroups.Count - 1 To 0 Step -1
                Dim whereGroup As WhereGroup = whereGroups(groupIndex)
                If whereGroup.Count = 0 OrElse whereGroup(0).Count = 0 Then
                    whereGroups.RemoveAt(groupIndex)
                End If
            Next

            Dim intWhereCount As Integer
            Dim sbWhere As New StringBuilder

            If whereGroups.Count > 1 Then sbWhere.Append("(")
            For intWhereCount = 0 To whereGroups.Count - 1
                If whereGroups(intWhereCount).Count = 0 Then Continue For
                If intWhereCount > 0 Then
                    sbWhere.AppendFormat(" {0} ", whereGroups.Operator.ToString.ToUpper)
                End If
                sbWhere.Append(BuildWhereGroup(whereGroups(intWhereCount)))
            Next
            If whereGroups.Count > 1 Then sbWhere.Append(")")
            Return sbWhere.ToString
        End Function

        ''' <summary>
        ''' Joins the BuildWhere output of each list with the group operator. The operator is
        ''' written only before a non-empty list that is not the first, and the whole text is
        ''' wrapped in parentheses when there is more than one list.
        ''' </summary>
        Protected Overridable Function BuildWhereGroup(ByVal whereGroup As WhereGroup) As String
            If whereGroup Is Nothing OrElse whereGroup.Count.Equals(0) Then
                Return String.Empty
            End If

            Dim intWhereCount As Integer
            Dim sbWhere As New StringBuilder

            If whereGroup.Count > 1 Then sbWhere.Append("(")
            For intWhereCount = 0 To whereGroup.Count - 1
                If intWhereCount > 0 And whereGroup(intWhereCount).Count > 0 Then
                    sbWhere.AppendFormat(" {0} ", whereGroup.Operator.ToString.ToUpper)
                End If
                BuildWhere(sbWhere, whereGroup(intWhereCount))
            Next
            If whereGroup.Count > 1 Then sbWhere.Append(")")
            Return sbWhere.ToString
        End Function

        ''' <summary>
        ''' Connects when needed, and disconnects at the end only if it made that connection itself.
        ''' For each column it picks the primary, no-default or default format and fills {COLUMN},
        ''' {TYPE} and {DEFAULT}. It also collects the primary column names. Example: Id as the
        ''' primary column and Name with a default give "CREATE TABLE t (Id &lt;type&gt; NOT
        ''' NULL,Name &lt;type&gt; NOT NULL DEFAULT &lt;value&gt;, PRIMARY KEY (Id))".
        ''' </summary>
        Public Overridable Sub CreateTable(ByVal sqlTable As SqlTableInfo) _
            Implements IDatabaseProvider.CreateTable

            Dim intColumns() As String
            Dim strPrimary() As String
            Dim i As Integer
            Dim disconnectWhenDone As Boolean

            Try
                If Not IsConnected() Then
                    Connect()
                    disconnectWhenDone = True
                End If

                ' With zero columns, ReDim to -1 gives an empty array.
                ReDim intColumns(sqlTable.Columns.Count - 1)
                strPrimary = Nothing

                For i = 0 To sqlTable.Columns.Count - 1
                    Dim strSqlColumn As String =
                            IIf(sqlTable.Columns(i).Primary = True, SqlPrimaryColumnFormat,
                                IIf(sqlTable.Columns.Item(i).DefaultValue Is Nothing,
                                    SqlNormalColumnNoDefaultFormat, SqlNormalColumnFormat))

                    intColumns(i) = strSqlColumn.Replace("{COLUMN}", sqlTable.Columns(i).ColumnName)
                    intColumns(i) = intColumns(i).Replace("{TYPE}", GetColumnDataType(sqlTable.Columns(i).ColumnType, sqlTable.Columns(i).ColumnLength))
                    intColumns(i) = intColumns(i).Replace("{DEFAULT}", GetColumnDefaultValue(sqlTable.Columns(i).ColumnType, sqlTable.Columns(i).DefaultValue))

                    If sqlTable.Columns(i).Primary = True Then
                        ' The primary-name array grows by one slot for each primary column. If no
                        ' column is primary, strPrimary stays Nothing and String.Join throws
                        ' ArgumentNullException, so at least one column must be marked primary.
                        If strPrimary Is Nothing Then
                            ReDim strPrimary(0)
                        Else
                            ReDim Preserve strPrimary(strPrimary.Length)
                        End If
                        strPrimary(strPrimary.Length - 1) = sqlTable.Columns(i).ColumnName
                    End If
                Next

                Dim strSql As String = SqlCreateTableSyntax.Replace("{TABLE}", sqlTable.TableName)
                strSql = strSql.Replace("{COLUMNS}", String.Join(CStr(SqlTableColumnsSeparator), intColumns))
                strSql = strSql.Replace("{PRIMARY_COLUMNS}", String.Join(CStr(SqlTableColumnsSeparator), strPrimary))

                ' ExecuteNonQuery may already have disconnected because of AutoDisconnect. The
                ' Disconnect in Finally is then a no-op, because Connection is already Nothing.
                ExecuteNonQuery(strSql)
            Finally
                If disconnectWhenDone Then
                    Disconnect()
                End If
            End Try
        End Sub

        Public Overridable Sub DropTable(ByVal tableName As String) _
            Implements IDatabaseProvider.DropTable
            Dim disconnectWhenDone As Boolean

            Try
                If Not IsConnected() Then
                    Connect()
                    disconnectWhenDone = True
                End If

                ' The table name is put into the template unchanged.
                ExecuteNonQuery(SqlDropTableSyntax.Replace("{TABLE}", tableName))
            Finally
                If disconnectWhenDone Then Disconnect()
            End Try
        End Sub

        Public Overridable Sub AddColumn(ByVal tableName As String, ByVal column As SqlColumnInfo) _
            Implements IDatabaseProvider.AddColumn
            Dim disconnectWhenDone As Boolean

            Try
                If Not IsConnected() Then
                    Connect()
                    disconnectWhenDone = True
                End If

                ' Primary columns are refused before any SQL is built. Providers that can handle
                ' them override this method.
                If column.Primary = True Then
                    Throw New NotImplementedException("Adding primary columns will most likely not work on your database type. Please Override this method if you know what you are doing.")
                End If

                Dim strSql As String =
                        IIf(column.DefaultValue Is Nothing, SqlAddColumnNoDefaultFormat,
                            SqlAddColumnFormat)
                ' Substitutes the nested column format first. With no default, the statement
                ' becomes "ALTER TABLE {TABLE} ADD {COLUMN} {TYPE} NOT NULL", and the next Replace
                ' calls fill it in.
                strSql = strSql.Replace("{COLUMN_DEFINITION}", IIf(column.DefaultValue Is Nothing, SqlNormalColumnNoDefaultFormat, SqlNormalColumnFormat))
                strSql = strSql.Replace("{TABLE}", tableName).Replace("{COLUMN}", column.ColumnName) _
                    .Replace("{TYPE}", GetColumnDataType(column.ColumnType, column.ColumnLength)) _
                    .Replace("{DEFAULT}", GetColumnDefaultValue(column.ColumnType, column.DefaultValue))
                ExecuteNonQuery(strSql)
            Finally
                If disconnectWhenDone Then Disconnect()
            End Try
        End Sub

        Public Overridable Sub AlterColumn(ByVal tableName As String, ByVal columnName As String,
                                           ByVal changes As SqlColumnInfo) _
            Implements IDatabaseProvider.AlterColumn
            Dim disconnectWhenDone As Boolean

            Try
                If Not IsConnected() Then
                    Connect()
                    disconnectWhenDone = True
                End If

                If changes.Primary = True Then
                    Throw New NotImplementedException("Altering primary columns will most likely not work on your database type. Please Override this method if you know what you are doing.")
                End If

                ' Same two-stage template filling as AddColumn, using the modify templates and the
                ' values in changes.
                Dim strSql As String = IIf(changes.DefaultValue Is Nothing, SqlModifyColumnNoDefaultFormat,
                                           SqlModifyColumnFormat)
                strSql = strSql.Replace("{COLUMN_DEFINITION}", IIf(changes.DefaultValue Is Nothing, SqlNormalColumnNoDefaultFormat, SqlNormalColumnFormat))
                strSql = strSql.Replace("{TABLE}", tableName).Replace("{COLUMN}", changes.ColumnName) _
                    .Replace("{TYPE}", GetColumnDataType(changes.ColumnType, changes.ColumnLength)) _
                    .Replace("{DEFAULT}", GetColumnDefaultValue(changes.ColumnType, changes.DefaultValue))
                ExecuteNonQuery(strSql)
            Finally
                If disconnectWhenDone Then Disconnect()
            End Try
        End Sub

        Public Overridable Sub DropColumn(ByVal tableName As String, ByVal columnName As String) _
            Implements IDatabaseProvider.DropColumn
            Dim disconnectWhenDone As Boolean

            Try
                If Not IsConnected() Then
                    Connect()
                    disconnectWhenDone = True
                End If

                ' Both placeholders are filled with the arguments unchanged.
                ExecuteNonQuery(SqlDropColumnSyntax.Replace("{TABLE}", tableName).Replace("{COLUMN}", columnName))
            Finally
                If disconnectWhenDone Then Disconnect()
            End Try
        End Sub

        Public Sub Dispose()
            ' Finalization is suppressed after Dispose(True), so the finalizer does not run
            ' cleanup a second time.
            Dispose(True)

            GC.SuppressFinalize(Me)
        End Sub

        ''' <summary>
        ''' Both interface Dispose members route to the same public Dispose, so disposing through
        ''' either interface behaves the same.
        ''' </summary>
        Private Sub DisposeDisposable() Implements IDisposable.Dispose
            Dispose()
        End Sub

        Private Sub DisposeProvider() Implements IDatabaseProvider.Dispose
            Dispose()
        End Sub

        ''' <summary>
        ''' Set by CreateDatabaseManagerForThread and cleared by DisconnectThreadConnection just
        ''' before it disconnects the provider.
        ''' </summary>
        Public Overridable Property IsThreadConnection As Boolean _
            Implements IDatabaseProvider.IsThreadConnection
            Get
                Return _isThreadConnection
            End Get
            Set(value As Boolean)
                _isThreadConnection = value
            End Set
        End Property
    End Class
End Namespace
