' Builds the parts of a structured SQL query as typed collections: tables with optional aliases,
' selected columns with optional SQL functions, arguments and aliases, sort entries, and a nested
' filter tree. The convenience Add overloads of each collection funnel into one overload that
' creates the info object and appends it, leaving unset parts as Nothing. Filters nest as
' WhereGroups holding WhereGroup items holding WhereList items holding WhereInfo conditions, and
' each level has its own Operator, default And, for joining its children. Clone copies the
' containers and their operators, while the innermost WhereInfo and OrderInfo entries are re-added
' as they are.
Imports SolneZa.Interfaces.Database

Namespace Database
    Public Class TableList
        Inherits List(Of TableInfo)
        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(table As String)
            Me.New()
            ' Goes through Add(String), so this table gets an alias of Nothing.
            Add(table)
        End Sub
        Public Overloads Sub Add(value As TableInfo)
            MyBase.Add(value)
        End Sub
        Public Overloads Sub Add(table As String)
            Add(table, Nothing)
        End Sub
        Public Overloads Sub Add(table As String, [alias] As String)
            Dim info As New TableInfo
            info.TableName = table
            info.Alias = [alias]
            Add(info)
        End Sub
    End Class

    Public Class ColumnList
        Inherits List(Of ColumnInfo)
        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(colinfo As ColumnInfo)
            Me.Add(colinfo)
        End Sub
        Public Overloads Sub Add(column As String)
            Add(column, SqlFunction.None, Nothing, Nothing)
        End Sub
        Public Overloads Sub Add(column As String, command As SqlFunction)
            Add(column, command, Nothing, Nothing)
        End Sub
        Public Overloads Sub Add(column As String, command As SqlFunction, args() As Object)
            Add(column, command, args, Nothing)
        End Sub
        Public Overloads Sub Add(command As SqlFunction)
            Add(Nothing, command, Nothing, Nothing)
        End Sub
        Public Overloads Sub Add(command As SqlFunction, [alias] As String)
            Add(Nothing, command, Nothing, [alias])
        End Sub
        Public Overloads Sub Add(column As String, command As SqlFunction, [alias] As String)
            Add(column, command, Nothing, [alias])
        End Sub
        ''' <summary>
        ''' Every other Add overload lands here, passing Nothing for an omitted column, argument
        ''' array or alias and SqlFunction.None when no function is given; Add(command) and
        ''' Add(command, alias) therefore create entries with no column name.
        ''' </summary>
        Public Overloads Sub Add(column As String, command As SqlFunction, args() As Object, [alias] As String)
            Dim info As New ColumnInfo
            info.ColumnName = column
            info.Alias = [alias]
            info.Command = command
            info.Args = args
            MyBase.Add(info)
        End Sub

        ''' <summary>
        ''' Return true if a column with the same name is already exist in this collection
        ''' </summary>
        ''' <param name="column">Column Name</param>
        Public Overloads Function Contains(column As String) As Boolean
            ' String.Equals compares ordinally and case-sensitively; entries whose ColumnName is
            ' Nothing are skipped, so function-only entries never match and Contains(Nothing)
            ' returns False.
            For Each Item As ColumnInfo In Me
                If Not Item.ColumnName Is Nothing AndAlso Item.ColumnName.Equals(column) Then
                    Return True
                End If
            Next
            Return False
        End Function
    End Class

    Public Class OrderList
        Inherits ArrayList

        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(ByVal ParamArray columns() As String)
            MyBase.New()
            ' A Nothing array is ignored and Nothing or empty names are skipped; each remaining
            ' name goes through Add(String), so a trailing DESC is honoured here too.
            If Not columns Is Nothing Then
                For Each str As String In columns
                    If Not String.IsNullOrEmpty(str) Then
                        Me.Add(str)
                    End If
                Next
            End If
        End Sub
        Public Overloads Function Add(ByVal value As OrderInfo) As Integer
            Return MyBase.Add(value)
        End Function
        Public Overloads Function Add(ByVal column As String) As Integer
            ' A column given with its direction ("UserId DESC", as CustomMailTemplate sorts) sorts that way.
            If column IsNot Nothing AndAlso column.EndsWith(" DESC", StringComparison.OrdinalIgnoreCase) Then Return Add(column.Substring(0, column.Length - 5).TrimEnd(), OrderDirection.Descending)
            Return Add(column, OrderDirection.Ascending)
        End Function
        Public Overloads Function Add(ByVal column As String, ByVal order As OrderDirection) As Integer
            Dim oi As New OrderInfo()
            ' The column is wrapped in a new ColumnInfo that holds only its name.
            oi.Column = New ColumnInfo With {
                    .ColumnName = column
                }
            oi.Direction = order
            Return Add(oi)
        End Function
        Public Overrides Function Clone() As Object
            Dim res As New OrderList
            ' MyBase.Clone returns a plain ArrayList; its entries are re-added through
            ' Add(OrderInfo) so the result is an OrderList, and no clone is called on the entries
            ' themselves.
            For Each oi As OrderInfo In CType(MyBase.Clone(), ArrayList)
                res.Add(oi)
            Next
            Return res
        End Function
    End Class
    Public Class WhereGroups
        Inherits List(Of WhereGroup)
        ''' <summary>
        ''' Joins the WhereGroup items of this collection; defaults to And.
        ''' </summary>
        Private _op As WhereOperator = WhereOperator.And
        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(whereGroup As WhereGroup)
            MyBase.New()
            Add(whereGroup)
        End Sub
        Public Property [Operator] As WhereOperator
            Get
                Return _op
            End Get
            Set(ByVal value As WhereOperator)
                _op = value
            End Set
        End Property
        Public Function Clone() As WhereGroups
            Dim we As New WhereGroups
            we.Operator = Me.Operator
            For Each ip As WhereGroup In Me
                ' Each group is cloned, which in turn clones its WhereLists, so the copy's group
                ' and list containers can be changed without touching the original.
                we.Add(ip.Clone)
            Next
            Return we
        End Function
    End Class
    Public Class WhereGroup
        Inherits List(Of WhereList)
        ''' <summary>
        ''' Joins the WhereList items of this group; defaults to And.
        ''' </summary>
        Private _op As WhereOperator = WhereOperator.And
        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New(whereList As WhereList)
            MyBase.New()
            Add(whereList)
        End Sub
        Public Property [Operator] As WhereOperator
            Get
                Return _op
            End Get
            Set(ByVal value As WhereOperator)
                _op = value
            End Set
        End Property
        Public Function Clone() As WhereGroup
            Dim we As New WhereGroup
            we.Operator = Me.Operator
            For Each ip As WhereList In Me
                we.Add(ip.Clone)
            Next
            Return we
        End Function
    End Class

    Public Class WhereList
        Inherits List(Of WhereInfo)
        ''' <summary>
        ''' Joins the WhereInfo conditions of this list; defaults to And.
        ''' </summary>
        Private _op As WhereOperator = WhereOperator.And
        Public Sub New()
            MyBase.New()
        End Sub
        Public Sub New([Where] As WhereInfo)
            MyBase.New()
            MyBase.Add([Where])
        End Sub
        Public Sub New(column As String, value As Object)
            MyBase.New()
            Me.Add(column, ColumnOperator.Equal, value)
        End Sub
        Public Sub New(column As String, [operator] As ColumnOperator, value As Object)
            MyBase.New()
            Dim where As New WhereInfo
            ' The compared value is kept in ColumnValue.ColumnName rather than a separate value
            ' field; this body matches Add(column, operator, value).
            where.Column.ColumnName = column
            where.ColumnOperator = [operator]
            where.ColumnValue.ColumnName = value
            MyBase.Add(where)
        End Sub
        Public Overloads Sub Add(column As String, value As Object)
            Add(column, ColumnOperator.Equal, value)
        End Sub
        Public Overloads Sub Add(column As String, [operator] As ColumnOperator, value As Object)
            Dim where As New WhereInfo
            where.Column.ColumnName = column
            where.ColumnOperator = [operator]
            where.ColumnValue.ColumnName = value
            MyBase.Add(where)
        End Sub
        Public Function Clone() As WhereList
            Dim we As New WhereList
            we.Operator = Me.Operator
            For Each ip As WhereInfo In Me
                ' Resolves to the inherited List.Add(WhereInfo), so conditions are re-added
                ' without cloning, unlike the group levels above.
                we.Add(ip)
            Next
            Return we
        End Function
        Public Property [Operator] As WhereOperator
            Get
                Return _op
            End Get
            Set(ByVal value As WhereOperator)
                _op = value
            End Set
        End Property
    End Class
End Namespace
