Imports Microsoft.VisualBasic.CompilerServices
Imports System.Data
Imports System.IO
Imports System.Threading

Namespace Database

    ''' <summary>
    ''' An interface implemented by a database provider
    ''' </summary>
    Public Interface IDatabaseProvider

        ''' <summary>
        ''' Gets or sets the SQL connection object used to interact with the database.
        ''' </summary>
        Property Connection As IDbConnection

        ''' <summary>
        ''' Gets the name of the database engine provided by this provider.
        ''' </summary>
        ReadOnly Property DatabaseEngineName As String

        ''' <summary>
        ''' Gets the id of the database engine provided by this provider.
        ''' </summary>
        ReadOnly Property DatabaseEngineId As String

        Property AutoDisconnect As Boolean

        ''' <summary>
        '''     Gets the format of the DateTime string used by the database provider.
        ''' </summary>
        ReadOnly Property DateTimeFormat As String

        ''' <summary>
        '''     Gets the character opening a date time value.
        ''' </summary>
        ReadOnly Property DateTimeStartQuote As String

        ''' <summary>
        '''     Gets the character closing a date time value.
        ''' </summary>
        ReadOnly Property DateTimeEndQuote As String

        ''' <summary>
        '''     Gets the character used to enclose string values.
        ''' </summary>
        ReadOnly Property StringQuote As String

        ''' <summary>
        '''     Gets the null value representation by the database provider.
        ''' </summary>
        ReadOnly Property NullValue As String

        ReadOnly Property LastSQLCommand As String

        ''' <summary>
        '''     Gets the number of queries executed so far.
        ''' </summary>
        ReadOnly Property NumberOfQueries As Integer

        ''' <summary>
        '''     Gets the total time spent executing SQL queries.
        ''' </summary>
        ReadOnly Property SqlTime As TimeSpan

        ReadOnly Property CommandSeparator As String

        ''' <summary>
        '''     Gets or sets the current transaction object used with the database connection.
        ''' </summary>
        Property Transaction As IDbTransaction

        ''' <summary>
        '''     Gets or sets whether to convert DateTime values received from the database server. For instance with SQL Server
        '''     this must be set to true because SQL Server only stores UTC DateTime values. This must be set to false when used
        '''     with MySQL or any local database.
        ''' </summary>
        Property ConvertRetrievedDatesToLocal As Boolean

        ''' <summary>
        '''     Gets or sets VirtualMode. When turned on the database provider will indicate that it is querying the database with a
        '''     virtual window.
        ''' </summary>
        Property VirtualMode As Boolean

        ''' <summary>
        '''     Gets or sets the virtual window offset.
        ''' </summary>
        Property VirtualRowOffset As ULong

        ''' <summary>
        '''     Gets or sets the virtual window row count.
        ''' </summary>
        Property VirtualRowCount As ULong

        ''' <summary>
        '''     Gets the number of virtual rows found on the database server based on the provided criteria.
        ''' </summary>
        ReadOnly Property VirtualRowsFound As ULong

        ''' <summary>
        '''     Gets a boolean indicating whether the database provider supports querying for the number of virtual rows found.
        ''' </summary>
        ReadOnly Property SupportsVirtualRowsFound As Boolean

        ''' <summary>
        '''     Gets the format used when concatenating strings.
        ''' </summary>
        ReadOnly Property StringAddFormat As String

        ''' <summary>
        '''     Returns whether the database provider supports database on servers other than the local computer.
        ''' </summary>
        ReadOnly Property SupportsRemoteConnection As Boolean

        ''' <summary>
        '''     Gets or sets whether the database connection is internal to a thread.
        ''' </summary>
        Property IsThreadConnection As Boolean

        Property DisableReplication As Boolean

        ReadOnly Property Tables As DataTable

        ReadOnly Property SupportsInsertIgnore As Boolean
        ReadOnly Property InsertIgnorePrefix As String
        ReadOnly Property IsSecure As Boolean

        Property EnableBackGroundUpdates As Boolean

        Property EnableQueryCache As Boolean

        ''' <summary>
        ''' Handlers for SqlException must match this nested delegate and receive a single
        ''' SqlExceptionArgs.
        ''' </summary>
        Delegate Sub SqlExceptionEventHandler(ByVal e As SqlExceptionArgs)

        Event SqlException As SqlExceptionEventHandler

        ''' <summary>
        ''' The interface does not inherit IDisposable, so a Using block over an IDatabaseProvider
        ''' variable will not compile; call Dispose explicitly.
        ''' </summary>
        Sub Dispose()

        Sub Connect()


        ''' <summary>
        ''' Two overloads: one takes no arguments, and the other takes the connection string as a
        ''' parameter.
        ''' </summary>
        Sub Connect(ByVal connectionString As String)


        Function IsConnected() As Boolean

        Sub Disconnect()

        ''' <summary>
        ''' Transaction calls are plain Subs with no return value. Any failure surfaces as an
        ''' exception or through GetLastError and the SqlException event, not a result code.
        ''' </summary>
        Sub BeginTransaction()


        Sub RollbackTransaction()

        Sub CommitTransaction()

        Property RollbackOnError As Boolean


        Function Execute(ByVal Sql As String) As DataTable

        Function ExecuteNonQuery(ByVal Sql As String) As Integer

        Function InsertOrUpdateIfExists(ByVal tableName As String, ByVal row As DataRow, ByVal where As WhereList) As Integer

        Function Insert(ByVal tableName As String, ByVal row As DataRow) As Integer

        ''' <summary>
        ''' Only this Insert overload takes ignoreDuplicates; the single-row overload has no such
        ''' switch.
        ''' </summary>
        Function Insert(ByVal tableName As String, ByVal rows As DataTable, ByVal ignoreDuplicates As Boolean) As Integer

        Function Update(ByVal tableName As String, ByVal row As DataRow, ByVal where As WhereList) As Integer

        Function Update(ByVal tableName As String, ByVal row As DataRow, ByVal columns As ColumnList, ByVal where As WhereList) As Integer

        Function Delete(ByVal tableName As String, ByVal where As WhereList) As Integer

        ''' <summary>
        ''' Overloads come in two families, one taking WhereList and one taking WhereGroups. Passing
        ''' Nothing for the condition argument can match both, so pass a typed variable to pick one.
        ''' </summary>
        Function TableSelect(ByVal tables As TableList, ByVal where As WhereList) As DataTable

        ''' <summary>
        ''' Pass New SelectInfo() for a plain select; Distinct is then False.
        ''' </summary>
        Function TableSelect(ByVal selectInfo As SelectInfo, ByVal selectColumns As ColumnList, ByVal tables As TableList, ByVal where As WhereList, ByVal order As OrderList) As DataTable

        ''' <summary>
        ''' This overload differs from the next only by the order argument.
        ''' </summary>
        Function TableSelect(ByVal selectColumns As ColumnList, ByVal tables As TableList, ByVal where As WhereList, ByVal order As OrderList) As DataTable

        Function TableSelect(ByVal selectColumns As ColumnList, ByVal tables As TableList, ByVal where As WhereList) As DataTable
        Function TableSelect(ByVal tables As TableList, ByVal whereGroups As WhereGroups) As DataTable

        Function TableSelect(ByVal selectColumns As ColumnList, ByVal tables As TableList, ByVal whereGroups As WhereGroups) As DataTable

        Function TableSelect(selectColumns As ColumnList, tables As TableList, whereGroups As WhereGroups, order As OrderList) As DataTable

        Function TableSelect(ByVal selectInfo As SelectInfo, ByVal selectColumns As ColumnList, ByVal tables As TableList, ByVal whereGroups As WhereGroups, ByVal order As OrderList) As DataTable

        Function PrepareSqlValue(ByVal SqlValue As String) As String
        Function ConvertDataReaderToDataSet(ByVal reader As IDataReader) As DataSet

        Function TestConnection(ByVal connectionString As String) As Boolean
        Function GetLastError() As Exception
        Sub CreateTable(ByVal sqlTable As SqlTableInfo)
        Sub DropTable(ByVal tableName As String)
        Sub AddColumn(ByVal tableName As String, ByVal column As SqlColumnInfo)
        Sub AlterColumn(ByVal tableName As String, ByVal columnName As String, ByVal changes As SqlColumnInfo)
        Sub DropColumn(ByVal tableName As String, ByVal columnName As String)
        Sub DumpDatabase(ByVal dumpStats As Boolean, ByVal stream As Stream)
        Sub ImportDatabaseIfEmpty()
        Sub ExecuteScriptFile(ByVal [file] As String)
    End Interface

End Namespace
