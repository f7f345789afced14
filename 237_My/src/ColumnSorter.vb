''' <summary>
''' Orders the service list by the text of one column; numbers compare as numbers.
''' </summary>
Friend NotInheritable Class ColumnSorter
    Implements IComparer

    Private ReadOnly _column As Integer
    Private ReadOnly _order As SortOrder

    Public Sub New(column As Integer, order As SortOrder)
        _column = column
        _order = order
    End Sub

    Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
        Dim textX As String = CType(x, ListViewItem).SubItems(_column).Text
        Dim textY As String = CType(y, ListViewItem).SubItems(_column).Text
        Dim result As Integer
        If IsNumeric(textX) AndAlso IsNumeric(textY) Then
            result = CDbl(textX).CompareTo(CDbl(textY))
        Else
            result = String.Compare(textX, textY, StringComparison.CurrentCultureIgnoreCase)
        End If
        Return If(_order = SortOrder.Descending, -result, result)
    End Function
End Class
