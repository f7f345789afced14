Namespace Objects
    Partial Public MustInherit Class ObjectBase

        ''' <summary>
        ''' Sets the table's primary key to this object's key columns, so rows can be found by key.
        ''' </summary>
        Friend Sub EnablePrimaryKey(ByVal table As DataTable)
            table.PrimaryKey = Array.ConvertAll(KeyColumns, Function(column) table.Columns(column))
        End Sub

    End Class
End Namespace
