Imports System.Globalization
Imports System.Reflection

Namespace Sorting

    Public Enum SortDirection
        Ascending
        Descending
    End Enum

    ''' <summary>How two member values are compared.</summary>
    Public Enum SortByType
        ''' <summary>Text ignores case; other values compare as themselves (numbers as numbers).</summary>
        CaseInsensitive
        ''' <summary>Values compare as numbers.</summary>
        [Integer]
    End Enum

    ''' <summary>
    ''' Compares objects by a member: a property or field name, a dotted path ("Owner.Name"), or
    ''' "[Column]" for the object's default indexer. Nothing sorts first.
    ''' </summary>
    Public Class ClassSorter
        Implements IComparer

        Private ReadOnly _memberName As String
        Private ReadOnly _sortType As SortByType
        Private ReadOnly _direction As SortDirection

        Public Sub New(memberName As String, sortType As SortByType, direction As SortDirection)
            _memberName = memberName
            _sortType = sortType
            _direction = direction
        End Sub

        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            Dim result As Integer = CompareValues(GetMemberValue(x, _memberName), GetMemberValue(y, _memberName))
            Return If(_direction = SortDirection.Descending, -result, result)
        End Function

        Private Function CompareValues(a As Object, b As Object) As Integer
            If a Is Nothing OrElse TypeOf a Is DBNull Then Return If(b Is Nothing OrElse TypeOf b Is DBNull, 0, -1)
            If b Is Nothing OrElse TypeOf b Is DBNull Then Return 1

            If _sortType = SortByType.Integer Then
                Return Convert.ToDecimal(a, CultureInfo.InvariantCulture).CompareTo(Convert.ToDecimal(b, CultureInfo.InvariantCulture))
            End If
            If TypeOf a Is String OrElse TypeOf b Is String Then
                Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCultureIgnoreCase)
            End If
            If a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then Return DirectCast(a, IComparable).CompareTo(b)
            Return Comparer.Default.Compare(a, b)
        End Function

        Private Shared Function GetMemberValue(target As Object, memberName As String) As Object
            If target Is Nothing Then Return Nothing

            Dim dot As Integer = memberName.IndexOf("."c)
            If dot > 0 AndAlso Not memberName.StartsWith("[") Then
                Return GetMemberValue(GetMemberValue(target, memberName.Substring(0, dot)), memberName.Substring(dot + 1))
            End If

            If memberName.StartsWith("[") AndAlso memberName.EndsWith("]") Then
                Return Interaction.CallByName(target, "Item", CallType.Get, memberName.Substring(1, memberName.Length - 2))
            End If

            Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
            Dim prop As PropertyInfo = target.GetType().GetProperty(memberName, flags)
            If prop IsNot Nothing Then Return prop.GetValue(target, Nothing)
            Dim field As FieldInfo = target.GetType().GetField(memberName, flags)
            If field IsNot Nothing Then Return field.GetValue(target)
            Throw New MissingMemberException(target.GetType().FullName, memberName)
        End Function

    End Class

End Namespace
