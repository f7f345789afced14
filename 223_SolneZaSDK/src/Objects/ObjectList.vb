#Region " Imports "
Imports System.Runtime.InteropServices
Imports SolneZa.Interfaces.Database
#End Region

Namespace Objects

    ''' <summary>
    ''' Typed list of ObjectBase records. The finders, the indexer and the bulk methods cast every
    ''' element to ObjectBase, so only ObjectBase items may be stored.
    ''' </summary>
    Public Class ObjectList
        Inherits ArrayList

#Region " Constructors "

        Public Sub New()
        End Sub

        ''' <summary>
        ''' If Nothing is passed explicitly as the ParamArray, the list stays empty instead of
        ''' throwing.
        ''' </summary>
        Public Sub New(ByVal ParamArray objects As ObjectBase())
            If objects IsNot Nothing Then
                For Each ob As ObjectBase In objects
                    Add(ob)
                Next
            End If
        End Sub

#End Region

#Region " Methods "

        Public Property VirtualCount() As Integer

        ''' <summary>
        ''' Finds a specific item in the collection by Custom Field
        ''' </summary>
        ''' <param name="customField"></param>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function FindByCustomField(customField As String, ByVal value As Object) As ObjectBase
            For Each ob As ObjectBase In Me
                ' Items whose custom field is missing or Nothing never match. Equals is
                ' type-sensitive, so a boxed Integer 5 does not match a Long 5.
                If ob.CustomFields(customField) IsNot Nothing AndAlso ob.CustomFields(customField).Equals(value) Then
                    Return ob
                End If
            Next
            ' The first match in list order wins. Nothing is returned when no item matches.
            Return Nothing
        End Function

        ''' <summary>
        ''' Finds all items where in the collection by Custom Field
        ''' </summary>
        ''' <param name="customField"></param>
        ''' <param name="value"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function FindAllByCustomField(customField As String, ByVal value As Object) As ObjectBase()
            Dim items As New List(Of ObjectBase)

            For Each ob As ObjectBase In Me
                If ob.CustomFields(customField) IsNot Nothing AndAlso ob.CustomFields(customField).Equals(value) Then
                    items.Add(ob)
                End If
            Next

            ' Returns an empty array, never Nothing, when no item matches.
            Return items.ToArray()
        End Function

        ''' <summary>
        ''' Adds an object to the collection
        ''' </summary>
        ''' <param name="o"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overloads Function Add(ByVal o As ObjectBase) As Integer
            Return MyBase.Add(o)
        End Function


        ''' <summary>
        ''' Finds a specific item in the collection
        ''' </summary>
        ''' <param name="key"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function FindByUniqueKey(key As String) As ObjectBase
            For Each ob As ObjectBase In Me
                If ob.UniqueKeyValue.Equals(key) Then
                    Return ob
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Finds a specific item in the collection
        ''' </summary>
        ''' <param name="keys"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function FindByKey(ByVal ParamArray keys() As Object) As ObjectBase
            ' DataRowCollection.Find needs a primary key and takes the key values in the order of
            ' the key columns. Items can share one DataTable, so each distinct table is prepared
            ' and searched only once.
            If Count > 0 Then
                Dim tables As New List(Of System.Data.DataTable)

                ' get each unique DataTable within the collection
                For Each ob As ObjectBase In Me
                    If Not tables.Contains(ob.ObjectData) Then
                        ' check for a primary key in case this object was selected and not just found
                        If ob.ObjectData.PrimaryKey Is Nothing OrElse ob.ObjectData.PrimaryKey.Length = 0 Then
                            ' turn on the primary key!
                            ob.EnablePrimaryKey(ob.ObjectData)
                        End If

                        tables.Add(ob.ObjectData)
                    End If
                Next

                For Each dt As System.Data.DataTable In tables
                    ' update the keys and get the data row by key
                    Dim dr As System.Data.DataRow = dt.Rows.Find(keys)

                    ' check if the row exists
                    If dr IsNot Nothing Then
                        ' find the object with the matching data row
                        For Each ob As ObjectBase In Me
                            ' The row found in the table is mapped back to the list item that
                            ' points at that same row.
                            If ob.ObjectData.Rows(ob.RowId).Equals(dr) Then
                                ' found the object!
                                Return ob
                            End If
                        Next
                    End If
                Next
            End If

            ' no items in the list or object not found!
            Return Nothing
        End Function

        Public ReadOnly Property PrimaryKey() As System.Data.DataColumn()
            Get
                If Count > 0 Then
                    ' Only the first item's table is read, so all items are expected to share its
                    ' key columns. An empty list gives Nothing.
                    Return CType(Me(0), ObjectBase).ObjectData.PrimaryKey
                End If
                Return Nothing
            End Get
        End Property


        ''' <summary>
        ''' Gets or sets an item by index
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Default Public Shadows Property [Object](ByVal index As Integer) As ObjectBase
            Get
                Return CType(MyBase.Item(index), ObjectBase)
            End Get
            Set(ByVal value As ObjectBase)
                MyBase.Item(index) = value
            End Set
        End Property

        ''' <summary>
        ''' Deletes all objects in the collection.
        ''' </summary>
        Public Sub DeleteAll()
            If Count > 0 Then
                For Each ob As ObjectBase In Me
                    ' The first failed delete throws and stops the loop. Items already deleted
                    ' stay deleted.
                    If ob.Delete() = False Then
                        Throw New Exception("Delete failed for: " & ob.GetType().ToString())
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' Saves all objects in the collection (if still mapped to the database)
        ''' </summary>
        Public Sub SaveAll()
            If Count > 0 Then
                For Each ob As ObjectBase In Me
                    ' The first failed save throws and stops the loop. Items already saved stay
                    ' saved.
                    If ob.Save() = False Then
                        Throw New Exception("Save failed for: " & ob.GetType().ToString())
                    End If
                Next
            End If
        End Sub


#End Region

    End Class

End Namespace
