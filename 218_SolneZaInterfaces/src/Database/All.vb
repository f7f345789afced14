' Plain data holders for database work: paging and sort settings for string-filtered queries and
' for structured queries, table and column descriptions, and the event payload raised when a SQL
' command fails. None of them check their input; callers fill the fields and hand the objects on.
Imports SolneZa.Interfaces.Database

Namespace Database
    ''' <summary>
    ''' Order starts as Nothing in every constructor, so a caller must assign a list before adding
    ''' sort entries; Offset and RowCount default to zero.
    ''' </summary>
    Public Class ApiQueryInfo
        Public Sub New()
        End Sub

        Public Sub New(rowCount As Integer)
            Me.RowCount = rowCount
        End Sub

        Public Sub New(rowCount As Integer, offSet As Integer)
            Me.RowCount = rowCount
            Me.Offset = offSet
        End Sub

        Public Property [Where] As String

        Public Property Order As List(Of ApiOrder)

        Public Property Offset As Integer

        Public Property RowCount As Integer
    End Class

    Public Class ApiOrder
        Public Sub New()
            ' An ApiOrder that sets only Field therefore sorts ascending.
            Me.Direction = OrderDirection.Ascending
        End Sub

        Public Property Field As String
        Public Property Direction As OrderDirection
    End Class
    Public Class SqlExceptionArgs
        Inherits EventArgs

        Public Sub New(ByVal [exception] As Exception, ByVal sqlCommand As String)
            Me.Exception = [exception]
            Me.SqlCommand = sqlCommand
        End Sub

        ''' <summary>
        ''' These initializers run before the constructor body, so LostConnection stays False and
        ''' ErrorMessage and ErrorSource stay Nothing unless set after construction.
        ''' </summary>
        Public Property SqlCommand As String = String.Empty
        Public Property LostConnection As Boolean = False
        Public Property [Exception] As Exception = Nothing
        Public Property ErrorMessage As String = Nothing
        Public Property ErrorSource As String = Nothing
    End Class
    Public Structure SqlColumnInfo
        Public ColumnName As String
        Public ColumnType As ColumnDataType
        Public ColumnLength As Integer
        Public Primary As Boolean
        Public DefaultValue As Object

        Public Sub New(columnName As String, columnType As ColumnDataType, columnLength As Integer, primary As Boolean, defaultValue As Object)
            ' Me.New() resets every field to its default before the assignments below.
            Me.New()
            Me.ColumnName = columnName
            Me.ColumnType = columnType
            Me.ColumnLength = columnLength
            Me.Primary = primary
            Me.DefaultValue = defaultValue
        End Sub

        Public Sub New(columnName As String, columnType As ColumnDataType, columnLength As Integer, primary As Boolean)
            Me.New()
            Me.ColumnName = columnName
            Me.ColumnType = columnType
            Me.ColumnLength = columnLength
            Me.Primary = primary
            ' Without a default value argument the column has DefaultValue Nothing.
            Me.DefaultValue = Nothing
        End Sub
    End Structure
    Public Structure SqlTableInfo
        Public TableName As String
        Public Columns As List(Of SqlColumnInfo)

        Public Sub New(tableName As String)
            Me.New()
            Me.TableName = tableName
            ' Columns exists only when this constructor is used; a SqlTableInfo made with the
            ' implicit parameterless constructor has Columns as Nothing.
            Columns = New List(Of SqlColumnInfo)
        End Sub
    End Structure

    Public Class CustomQueryInfo
        Public Sub New()
        End Sub
        Public Sub New(rowCount As Integer)
            Me.RowCount = rowCount
        End Sub
        Public Sub New(rowCount As Integer, offSet As Integer)
            Me.RowCount = rowCount
            Me.Offset = offSet
        End Sub
        ''' <summary>
        ''' WhereGroups and Order start as Nothing, so a query with neither set carries no filter or
        ''' sort objects.
        ''' </summary>
        Public Property WhereGroups As WhereGroups
        Public Property Order As OrderList
        Public Property Offset As Integer
        Public Property RowCount As Integer
    End Class
End Namespace
