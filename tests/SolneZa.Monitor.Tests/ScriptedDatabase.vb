Imports System.Collections.Specialized
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database

' The tests share the SDK's settings and this provider's answers, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A database provider for the tests: it answers a query with the rows of the first answer whose
''' test the SQL passes, otherwise with an empty table, and takes every other statement as done.
''' </summary>
Public Class ScriptedDatabase
    Inherits DatabaseManager

    Private Shared ReadOnly Answers As New List(Of KeyValuePair(Of Func(Of String, Boolean), DataTable))

    Public Sub New(autoDisconnect As Boolean)
    End Sub

    ''' <summary>Answers queries whose SQL holds all the given texts with these rows.</summary>
    Public Shared Sub Answer(rows As DataTable, ParamArray sqlHolds As String())
        SyncLock Answers
            Answers.Add(New KeyValuePair(Of Func(Of String, Boolean), DataTable)(
                Function(sql) sqlHolds.All(Function(s) sql.IndexOf(s, StringComparison.OrdinalIgnoreCase) >= 0), rows))
        End SyncLock
    End Sub

    Public Overrides Function Execute(sql As String) As DataTable
        SyncLock Answers
            For Each a In Answers
                If a.Key(sql) Then Return a.Value.Copy()
            Next
        End SyncLock
        Return New DataTable()
    End Function

    Public Overrides Function ExecuteNonQuery(sql As String) As Integer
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

    ''' <summary>A table with these columns and one row of these values.</summary>
    Public Shared Function Row(ParamArray columnsAndValues As Object()) As DataTable
        Dim table As New DataTable()
        For i = 0 To columnsAndValues.Length - 1 Step 2
            table.Columns.Add(CStr(columnsAndValues(i)), columnsAndValues(i + 1).GetType())
        Next
        table.Rows.Add(Enumerable.Range(0, columnsAndValues.Length \ 2).Select(Function(i) columnsAndValues(2 * i + 1)).ToArray())
        Return table
    End Function

    ''' <summary>Points the SDK's settings at this provider and a temporary folder.</summary>
    Public Shared Function Install() As String
        SyncLock Answers
            Answers.Clear()
        End SyncLock
        Dim temp As String = Path.Combine(Path.GetTempPath(), "solneza-monitor-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(temp)
        Dim settings As New NameValueCollection()
        settings("DatabaseClass") = GetType(ScriptedDatabase).AssemblyQualifiedName
        settings("TempPath") = temp
        settings("SharedPath") = temp
        settings("LogPath") = temp
        settings("CachePath") = temp
        settings("IsDebugEnabled") = "false"
        settings("Cache.Enabled") = "false"
        SolneZa.SDK.Utility.AppSettings = settings
        Return temp
    End Function
End Class
