Imports SolneZa.Interfaces.Database

Namespace Misc
    Public Class Database

        ''' <summary>
        ''' Splits on the exact lowercase " as ": "name as n" gives column "name" with alias "n",
        ''' but "name AS n" stays one column name. Only the first two parts are used. A Nothing
        ''' array yields an empty list.
        ''' </summary>
        Public Shared Function GetSelectColumnsFromArray(ByVal columns As String()) As ColumnList
            Dim columnList As New ColumnList()
            If columns IsNot Nothing Then
                For Each column As String In columns
                    Dim columnInfo As New ColumnInfo()
                    If column.IndexOf(" as ") = -1 Then
                        columnInfo.ColumnName = column.Trim()
                    Else
                        columnInfo.ColumnName = column.Split(New String() {" as "}, StringSplitOptions.None)(0).Trim
                        columnInfo.Alias = column.Split(New String() {" as "}, StringSplitOptions.None)(1).Trim
                    End If
                    columnList.Add(columnInfo)
                Next
            End If
            Return columnList
        End Function

        Public Shared Function GetArrayFromColumnList(ByVal columnList As ColumnList) As String()
            Dim dataColumns As [String]() = Nothing
            ' An empty list returns Nothing rather than an empty array. Each column grows the
            ' array by one and fills the new last slot.
            If columnList.Count > 0 Then
                For Each c As ColumnInfo In columnList
                    If dataColumns Is Nothing Then
                        ReDim dataColumns(0)
                    Else
                        ReDim Preserve dataColumns(dataColumns.Length)
                    End If
                    If c.ColumnName IsNot Nothing Then
                        If c.ColumnName.[GetType]() Is GetType(Object()) Then
                            ' When ColumnName holds an object array, each element is appended
                            ' after " as ", and a Nothing element is appended as "*".
                            For Each col As Object In DirectCast(c.ColumnName, Object())
                                If col IsNot Nothing Then
                                    dataColumns(dataColumns.Length - 1) += " as " + col.ToString()
                                Else
                                    dataColumns(dataColumns.Length - 1) += "*"
                                End If
                            Next
                        Else
                            dataColumns(dataColumns.Length - 1) = c.ColumnName.ToString()
                        End If
                    Else
                        dataColumns(dataColumns.Length - 1) = "*"
                    End If

                    ' The entry ends as name, " as ", alias, a space, the Command text and any
                    ' args. For example, column "id" with alias "x" begins "id as x".
                    If c.Alias IsNot Nothing Then
                        dataColumns(dataColumns.Length - 1) += " as " + c.Alias
                    Else
                        dataColumns(dataColumns.Length - 1) += " as "
                    End If
                    dataColumns(dataColumns.Length - 1) += " " + c.Command.ToString()

                    If c.Args IsNot Nothing Then
                        For Each arg As Object In c.Args
                            If arg IsNot Nothing Then
                                dataColumns(dataColumns.Length - 1) += " " + arg.ToString()
                            Else
                                dataColumns(dataColumns.Length - 1) += "*"
                            End If
                        Next
                    End If
                Next
            End If
            Return dataColumns
        End Function

        Public Shared Function GetArrayFromColumnInfo(ByVal columnInfo As ColumnInfo) As String()
            Dim columnList As New ColumnList()
            columnList.Add(columnInfo)
            Return GetArrayFromColumnList(columnList)
        End Function

        ''' <summary>
        ''' Produces "name as alias", or just the name when the alias is Nothing or blank. For
        ''' example, "users" with alias "u" gives "users as u". An empty list returns Nothing.
        ''' </summary>
        Public Shared Function GetArrayFromTableList(ByVal tables As TableList) As [String]()
            Dim dataTables As [String]() = Nothing
            For Each t As TableInfo In tables
                If dataTables Is Nothing Then
                    ReDim dataTables(0)
                Else
                    ReDim Preserve dataTables(dataTables.Length)
                End If
                dataTables(dataTables.Length - 1) = t.TableName + IIf(t.Alias IsNot Nothing AndAlso Not t.Alias.Trim.Equals(String.Empty), " as " + t.Alias, [String].Empty).ToString()
            Next
            Return dataTables
        End Function
    End Class
End Namespace
