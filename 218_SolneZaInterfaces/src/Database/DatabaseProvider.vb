Imports Microsoft.VisualBasic.CompilerServices

Namespace Database
    ''' <summary>
    '''     For the <see cref="IDatabaseProvider.TableSelect(SolneZa.Interfaces.Database.SelectInfo, SolneZa.Interfaces.Database.ColumnList, SolneZa.Interfaces.Database.TableList, SolneZa.Interfaces.Database.WhereList, SolneZa.Interfaces.Database.OrderList)"/> function to
    '''     indicate what aggregate function to apply on the specified column.
    ''' </summary>
    Public Enum SqlFunction
        ''' <summary>
        '''     Do not call a function.
        ''' </summary>
        None = 0

        ''' <summary>
        '''     Indicates a COUNT SQL function.
        ''' </summary>
        Count = 1

        ''' <summary>
        '''     Indicates a MAX SQL function.
        ''' </summary>
        Max = 2

        ''' <summary>
        '''     Do a sub query based on the provided arguments.
        ''' </summary>
        SubQuery = 3
        Avg = 4
        ''' <summary>Indicates a SUM SQL function.</summary>
        Sum = 5
    End Enum

    ''' <summary>
    '''     The data type of a column.
    ''' </summary>
    Public Enum ColumnDataType
        ''' <summary>
        ''' Values start at 1, so an unset ColumnDataType holds 0 and matches no member.
        ''' </summary>
        [String] = 1
        [Integer] = 2
        [Double] = 3
        [Date] = 4
        ' Used by the providers' column types (201, 209) and declared nowhere else.
        Bool = 5
        rtLongBinary = 6
        rtVarBinary = 7
    End Enum

    ''' <summary>
    '''     Represents a column.
    ''' </summary>
    Public Structure ColumnInfo
        ''' <summary>
        '''     The name of the column.
        ''' </summary>
        Public ColumnName As Object

        ''' <summary>
        '''     The aggregate function to apply on the column.
        ''' </summary>
        Public Command As SqlFunction

        ''' <summary>
        '''     The arguments of the function.
        ''' </summary>
        Public Args As Object()

        ''' <summary>
        '''     The alias associated with the column.
        ''' </summary>
        Public [Alias] As String

        ''' <summary>
        ''' These flags are independent Booleans, so nothing stops more than one being set, and all
        ''' three are False in a new ColumnInfo.
        ''' </summary>
        Public FormatString As Boolean

        Public FormatNumeric As Boolean

        Public FormatDateTime As Boolean
    End Structure

    ''' <summary>
    '''     The operator used in a condition.
    ''' </summary>
    Public Enum ColumnOperator
        ''' <summary>
        ''' Equal is 0, so a WhereInfo whose operator is never set compares with Equal.
        ''' </summary>
        Equal = 0
        [In] = 1
        ''' <summary>
        ''' Members carry explicit numbers, so any stored or transmitted operator depends on them;
        ''' renumbering changes the meaning of existing values.
        ''' </summary>
        TableEqual = 2
        Different = 3
        NotIn = 4
        [Like] = 5
        GreaterThan = 6
        GreaterOrEqualTo = 7
        LowerThan = 8
        LowerOrEqualTo = 9
        TableIn = 10
        TableNotIn = 11
        TableDifferent = 12
        NotLike = 13
        ''' <summary>Used by 209 SqLiteManager.AppendRightWhere; declared nowhere else.</summary>
        NOTNULL = 14
    End Enum

    ''' <summary>
    '''     Represents a table with a table name and an alias.
    ''' </summary>
    Public Structure TableInfo
        ''' <summary>
        '''     The name of the table.
        ''' </summary>
        Public TableName As String

        ''' <summary>
        '''     The alias associated with the table.
        ''' </summary>
        Public [Alias] As String
    End Structure

    ''' <summary>
    '''     Represents a where clause element. For instance FirstColumn = 'My string' will have the left part be the
    '''     <see cref="Column" /> and the
    '''     right part
    '''     the
    '''     <see cref="ColumnValue" />. The operator here will be <see cref="ColumnOperator.Equal" />.
    ''' </summary>
    Public Structure WhereInfo
        ''' <summary>
        '''     The left operand in a condition.
        ''' </summary>
        Public Column As ColumnInfo

        ''' <summary>
        '''     The right operand in a condition.
        ''' </summary>
        Public ColumnValue As ColumnInfo

        ''' <summary>
        '''     The operator to use in the condition.
        ''' </summary>
        Public ColumnOperator As ColumnOperator
    End Structure

    ''' <summary>
    '''     The operator joining conditions.
    ''' </summary>
    Public Enum WhereOperator
        ''' <summary>
        ''' And is 0, so it is the operator when none is set.
        ''' </summary>
        [And] = 0
        [Or] = 1
    End Enum

    ''' <summary>
    '''     The direction a column is ordered in.
    ''' </summary>
    Public Enum OrderDirection
        ''' <summary>
        ''' Ascending is 0, so a new OrderInfo sorts ascending unless Direction is set.
        ''' </summary>
        Ascending = 0
        Descending = 1
    End Enum

    ''' <summary>
    '''     Represents an order by clause.
    ''' </summary>
    Public Structure OrderInfo
        ''' <summary>
        '''     The column to order by.
        ''' </summary>
        Public Column As ColumnInfo

        ''' <summary>
        '''     The direction the column should be ordered in.
        ''' </summary>
        Public Direction As OrderDirection
    End Structure

    ''' <summary>
    '''     Represents different select toggles. Common ones that are used are mentioned below.
    ''' </summary>
    Public Structure SelectInfo
        ''' <summary>
        '''     Gets or sets whether a DISTINCT flag is needed on the SELECT statement.
        ''' </summary>
        Public Distinct As Boolean
    End Structure
End Namespace
