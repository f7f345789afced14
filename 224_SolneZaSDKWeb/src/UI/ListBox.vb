' ListBox with helpers that select items from an array of values and read the selected values back
' as an array. When the selected theme is MVC, it wraps its markup in a div.
Namespace UI
	Public Class ListBox
		Inherits System.Web.UI.WebControls.ListBox

		Public Sub SetSelectedItems(values As String())
			If values IsNot Nothing Then
				For i As Integer = 0 To Items.Count - 1
					' Each item is selected only if its value appears in the array, so all other
					' items are deselected; a Nothing array leaves the selection untouched.
					Items(i).Selected = Array.IndexOf(values, Items(i).Value) <> -1
				Next
			End If
		End Sub

		Public Function GetSelectedItems() As String()
			Dim newArray As String() = Nothing

			For i As Integer = 0 To Items.Count - 1
				If Items(i).Selected Then
					If newArray Is Nothing Then
						ReDim newArray(0)
					Else
						' Grows the array by one slot for each selected item.
						ReDim Preserve newArray(newArray.Length)
					End If

					newArray(newArray.Length - 1) = Items(i).Value
				End If
			Next

			If newArray Is Nothing Then
				' Resizing Nothing creates an empty array, so callers get a zero-length array
				' rather than Nothing.
				Array.Resize(newArray, 0)
			End If

			Return newArray
		End Function

		Protected Overrides Sub Render(writer As System.Web.UI.HtmlTextWriter)
			Dim IsMVC As Boolean = Theme.SelectedThemeIsMVC()

			If IsMVC Then
				' The wrapper div's id is the control's ClientID plus "_list_scroll".
				writer.Write(String.Format("<div id=""{0}_list_scroll"">", ClientID))
			End If

			MyBase.Render(writer)

			If IsMVC Then
				writer.Write("</div>")
			End If
		End Sub
	End Class
End Namespace
