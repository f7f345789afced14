Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database

''' <summary>
''' A database provider for the tests: it records the SQL it is given and answers a query with
''' the table Answer gives for it, else with an empty table; values are quoted by doubling single
''' quotes.
''' </summary>
Public Class RecordingDatabase
    Inherits DatabaseManager

    Public Shared ReadOnly Statements As New List(Of String)
    Public Shared Answer As Func(Of String, DataTable)

    Public Sub New(autoDisconnect As Boolean)
    End Sub

    Public Overrides Function Execute(sql As String) As DataTable
        Statements.Add(sql)
        Return If(Answer?.Invoke(sql), New DataTable())
    End Function

    Public Overrides Function ExecuteNonQuery(sql As String) As Integer
        Statements.Add(sql)
        Return 1
    End Function

    Public Overrides Function PrepareSqlValue(SqlValue As String) As String
        Return SqlValue.Replace("'", "''")
    End Function

    Protected Overrides Sub Connect()
    End Sub

    Public Overrides Sub Connect(connectionString As String)
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
    End Sub

    Public Overrides Function TestConnection(connectionString As String) As Boolean
        Return True
    End Function

    Public Overrides ReadOnly Property SupportsRemoteConnection As Boolean = False
    Public Overrides ReadOnly Property VirtualRowsFound As ULong = 0UL
    Public Overrides ReadOnly Property Tables As DataTable = New DataTable()
    Public Overrides ReadOnly Property SupportsInsertIgnore As Boolean = False
    Public Overrides ReadOnly Property InsertIgnorePrefix As String = String.Empty
    Public Overrides ReadOnly Property IsSecure As Boolean = False

    Public Overrides Sub DumpDatabase(dumpStats As Boolean, stream As Stream)
    End Sub

    Public Overrides Sub ImportDatabaseIfEmpty()
    End Sub

    Public Overrides Sub ExecuteScriptFile(file As String)
    End Sub

    Protected Overrides Function GetColumnDataType(dataType As ColumnDataType, length As Integer) As String
        Return "TEXT"
    End Function

    Protected Overrides Function GetColumnDefaultValue(dataType As ColumnDataType, defaultValue As Object) As String
        Return "''"
    End Function

    ''' <summary>
    ''' Points the SDK's settings at this provider and a temporary folder, with the cache off as
    ''' the deployed settings have it.
    ''' </summary>
    Public Shared Sub Install()
        Dim temp As String = Path.Combine(Path.GetTempPath(), "solneza-sdk-tests")
        Directory.CreateDirectory(temp)
        Dim settings As New NameValueCollection()
        settings("DatabaseClass") = GetType(RecordingDatabase).AssemblyQualifiedName
        settings("TempPath") = temp
        settings("SharedPath") = temp
        settings("LogPath") = temp
        settings("CachePath") = temp
        settings("Cache.Enabled") = "false"
        SolneZa.SDK.Utility.AppSettings = settings
    End Sub
End Class
