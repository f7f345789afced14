' An attribute for properties that holds a column name plus an optional second name. Value returns
' the second name only when one was given and the current database engine matches one fixed
' identifier; otherwise it returns the first.
Imports SolneZa.SDK.Database

Namespace Objects
<AttributeUsage(AttributeTargets.Property)>
Public Class DatabaseField
    Inherits Attribute
    Private _dbFieldMySql As String = String.Empty
    Private _dbFieldSqlite As String = String.Empty

    Public Sub New(ByVal dbField As String)
        _dbFieldMySql = dbField
    End Sub

    Public Sub New(ByVal dbFieldMySql As String, ByVal dbFieldSqlite As String)
        _dbFieldMySql = dbFieldMySql
        _dbFieldSqlite = dbFieldSqlite
    End Sub

    Public ReadOnly Property Value As String
        Get
            ' A database manager is created on every read. The one-argument constructor leaves the
            ' second name empty, so such attributes always return the first name.
            If Not String.IsNullOrEmpty(_dbFieldSqlite) AndAlso DatabaseManager.CreateDatabaseManager.DatabaseEngineId = "7D165883-FEBF-457C-BBD7-667868C31985" Then
                Return _dbFieldSqlite
            End If
            Return _dbFieldMySql
        End Get
    End Property
End Class
End Namespace
