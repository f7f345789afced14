Imports System.IO
Imports SolneZa.Interfaces.Database

Namespace Database
    ''' <summary>
    ''' The part of DatabaseManager that each database provider (MySQL, SQLite, ODBC) supplies:
    ''' connecting, quoting values, the engine's column types and its dump/import/script support.
    ''' </summary>
    Partial Public MustInherit Class DatabaseManager

        Protected MustOverride Sub Connect() Implements IDatabaseProvider.Connect

        Public MustOverride Sub Connect(ByVal connectionString As String) Implements IDatabaseProvider.Connect

        Protected MustOverride Sub Dispose(ByVal disposing As Boolean)

        Public MustOverride Function PrepareSqlValue(ByVal SqlValue As String) As String Implements IDatabaseProvider.PrepareSqlValue

        Public MustOverride Function TestConnection(ByVal connectionString As String) As Boolean Implements IDatabaseProvider.TestConnection

        Public MustOverride ReadOnly Property SupportsRemoteConnection As Boolean Implements IDatabaseProvider.SupportsRemoteConnection

        Public MustOverride ReadOnly Property VirtualRowsFound As ULong Implements IDatabaseProvider.VirtualRowsFound

        Public MustOverride ReadOnly Property Tables As DataTable Implements IDatabaseProvider.Tables

        Public MustOverride ReadOnly Property SupportsInsertIgnore As Boolean Implements IDatabaseProvider.SupportsInsertIgnore

        Public MustOverride ReadOnly Property InsertIgnorePrefix As String Implements IDatabaseProvider.InsertIgnorePrefix

        Public MustOverride ReadOnly Property IsSecure As Boolean Implements IDatabaseProvider.IsSecure

        Public MustOverride Sub DumpDatabase(ByVal dumpStats As Boolean, ByVal stream As Stream) Implements IDatabaseProvider.DumpDatabase

        Public MustOverride Sub ImportDatabaseIfEmpty() Implements IDatabaseProvider.ImportDatabaseIfEmpty

        Public MustOverride Sub ExecuteScriptFile(ByVal file As String) Implements IDatabaseProvider.ExecuteScriptFile

        Protected MustOverride Function GetColumnDataType(ByVal dataType As ColumnDataType, ByVal length As Integer) As String

        Protected MustOverride Function GetColumnDefaultValue(ByVal dataType As ColumnDataType, ByVal defaultValue As Object) As String

    End Class
End Namespace
