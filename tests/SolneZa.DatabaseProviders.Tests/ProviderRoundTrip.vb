Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database

''' <summary>
''' One round trip through the SDK's DatabaseManager API: create a table, insert rows, read a
''' page back with the query builder (where, order, paging), update, delete, count, and a failing
''' statement that must come back as the SDK's DatabaseException.
''' </summary>
Public Module ProviderRoundTrip

    Public Sub Run(db As IDatabaseProvider, table As String, Optional paging As Boolean = True, Optional rowsFound As Long = -1)
        db.ExecuteNonQuery($"DROP TABLE IF EXISTS {table}")
        db.ExecuteNonQuery($"CREATE TABLE {table} (Id INT NOT NULL PRIMARY KEY, Grp VARCHAR(10) NOT NULL, Name VARCHAR(50) NOT NULL)")
        Try
            Dim rows As New DataTable
            rows.Columns.Add("Id", GetType(Integer))
            rows.Columns.Add("Grp", GetType(String))
            rows.Columns.Add("Name", GetType(String))
            For Each values In New Object()() {New Object() {1, "a", "Ann"}, New Object() {2, "a", "Bea"}, New Object() {3, "b", "Cy"}, New Object() {4, "a", "Dee"}}
                Dim row = rows.Rows.Add(values)
                Assert.Equal(1, db.Insert(table, row))
            Next
            rows.AcceptChanges()

            ' Group "a" newest first is 4, 2, 1; the page from offset 1 of size 2 is 2, 1.
            Dim columns As New ColumnList
            columns.Add("Id")
            columns.Add("Name")
            Dim order As New OrderList
            order.Add("Id", OrderDirection.Descending)
            db.VirtualMode = paging
            db.VirtualRowOffset = 1
            db.VirtualRowCount = 2
            Dim page = db.TableSelect(columns, New TableList(table), New WhereList("Grp", "a"), order)
            db.VirtualMode = False
            Dim ids = page.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToInt32(r("Id"))).ToArray()
            Assert.Equal(If(paging, {2, 1}, {4, 2, 1}), ids)
            If rowsFound >= 0 Then Assert.Equal(CULng(rowsFound), db.VirtualRowsFound)

            rows.Rows(1)("Name") = "Bo"
            Assert.Equal(1, db.Update(table, rows.Rows(1), New WhereList("Id", 2)))
            Assert.Equal(1, db.Delete(table, New WhereList("Id", 3)))

            Dim names = db.TableSelect(New TableList(table), New WhereList()).Rows.Cast(Of DataRow).
                OrderBy(Function(r) Convert.ToInt32(r("Id"))).Select(Function(r) CStr(r("Name"))).ToArray()
            Assert.Equal({"Ann", "Bo", "Dee"}, names)
            Dim count As New ColumnList
            count.Add("Id", SqlFunction.Count, "NumberOfRows")
            Assert.Equal(3L, Convert.ToInt64(db.TableSelect(count, New TableList(table), New WhereList(), New OrderList()).Rows(0)("NumberOfRows")))

            Assert.Throws(Of DatabaseException)(Sub() db.ExecuteNonQuery($"UPDATE {table} SET Missing = 1"))
        Finally
            db.ExecuteNonQuery($"DROP TABLE {table}")
        End Try
    End Sub

End Module
