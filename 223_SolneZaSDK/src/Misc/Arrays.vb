Imports SolneZa.Helper

Namespace Misc

	''' <summary>
	'''		This is a collection of extensions that can be used for working with Arrays
	''' </summary>
	Public Class Arrays


		''' <summary>
		'''		Sorts an array up so it can be sorted over the main properties of an item in an array.
		''' </summary>
		''' <returns>Comparer to Sort a Array</returns>
		Public Shared Function SortArray(ByVal PropertyName As String) As IComparer
			Return SortArray(PropertyName, Sorting.SortDirection.Ascending)
		End Function


		''' <summary>
		'''		Sorts an array up so it can be sorted over the main properties of an item in an array.
		''' </summary>
		''' <returns>Comparer to Sort a Array</returns>
		Public Shared Function SortArray(ByVal PropertyName As String, ByVal Direction As Sorting.SortDirection) As IComparer
			Return New Helper.Sorting.ClassSorter(PropertyName, Sorting.SortByType.CaseInsensitive, Direction)
		End Function

		''' <summary>
		'''		Sorts an array up so it can be sorted over the main properties of an item in an array.
		''' </summary>
		''' <returns>Comparer to Sort a ObjectBase Collection</returns>
		Public Shared Function SortObjectBase(ByVal PropertyName As String) As IComparer(Of SDK.Objects.ObjectBase)
			Return SortObjectBase(PropertyName, Sorting.SortDirection.Ascending)
		End Function

		''' <summary>
		'''		Sorts an array up so it can be sorted over the main properties of an item in an array.
		''' </summary>
		''' <returns>Comparer to Sort a ObjectBase Collection</returns>
		Public Shared Function SortObjectBase(ByVal PropertyName As String, ByVal Direction As Sorting.SortDirection) As IComparer(Of SDK.Objects.ObjectBase)
			Return New ObjectBaseSorter(PropertyName, Sorting.SortByType.CaseInsensitive, Direction)
		End Function

		Private NotInheritable Class ObjectBaseSorter
			Implements IComparer(Of SDK.Objects.ObjectBase)
			' class to do sorting on collections that contain objects
			Protected _name As String
			Protected _type As Sorting.SortByType
			Protected _asc As Sorting.SortDirection

			Public Sub New(ByVal memberName As String, ByVal sortType As Sorting.SortByType, ByVal direction As Sorting.SortDirection)
				_name = memberName
				_type = sortType
				_asc = direction
			End Sub

			' returns integer that shows which value is greater.
			Private Function CompareUsingPropertiesOf(ByVal a As Object,
				   ByVal b As Object, ByVal pname As String) As Integer


				' this portion of code tries to break out the name of the property 
				' on one class to get the value that we want to sort on.
				' if we are sorting with the string "Orders.OrderDate", we will 
				' recurse through the classes finding the Orders property on the
				' first pass and return the corresponding object.  We will then 
				' use the OrderDate string that remains as the Property Name
				' from that object that was returned.  


				Dim res As Integer
				If pname.IndexOf(".") <> -1 Then

					Dim bSplit() As String = pname.Split(New Char() {"."c}, 2)

					' we know that there at least two parts, since that why that branch 
					' of the if statement was called
					Dim obj1 As Object = a.GetType().GetProperty(bSplit(0)).GetValue(a, Nothing)
					Dim obj2 As Object = b.GetType().GetProperty(bSplit(0)).GetValue(b, Nothing)

					' call ourselves recursively here until we get to the point that
					' we have exhausted all the dots
					res = CompareUsingPropertiesOf(obj1, obj2, bSplit(1))
				Else

					Dim obj1 As IComparable
					Dim obj2 As IComparable

					obj1 = a.GetType().GetProperty(pname).GetValue(a, Nothing)
					obj2 = b.GetType().GetProperty(pname).GetValue(b, Nothing)

					If (a.GetType().GetProperty(pname).PropertyType Is GetType(String)) Then
						obj1 = (CStr(obj1)).ToUpper()
						obj2 = (CStr(obj2)).ToUpper()
					End If

					If (_asc = Sorting.SortDirection.Descending) Then
						res = obj2.CompareTo(obj1)
					Else
						res = obj1.CompareTo(obj2)
					End If

				End If
				Return res
			End Function

			Public Function Compare(ByVal a As SDK.Objects.ObjectBase, ByVal b As SDK.Objects.ObjectBase) As Integer _
			   Implements System.Collections.Generic.IComparer(Of SDK.Objects.ObjectBase).Compare

				Return CompareUsingPropertiesOf(a, b, _name)

			End Function
		End Class


	End Class
End Namespace
