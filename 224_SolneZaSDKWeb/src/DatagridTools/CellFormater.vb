Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web
Imports System.Drawing

Namespace DatagridTools
	 Public Class CellFormater
		''' <summary>
		''' Header, footer, item, alternating and selected rows are processed; edit, pager and
		''' separator rows are left alone. Running it twice on the same row encodes twice, for
		''' example "a&amp;b" becomes "a&amp;amp;b" and then "a&amp;amp;amp;b".
		''' </summary>
		Public Sub AdHocHTMLEncode(ByVal item As DataGridItem)
			' See if item is of type item (not header, footer etc)
			Dim bIsDataItem As Boolean = False
			Select Case item.ItemType
				Case ListItemType.Item
					bIsDataItem = True
				Case ListItemType.AlternatingItem
					bIsDataItem = True
				Case ListItemType.SelectedItem
					bIsDataItem = True
				Case ListItemType.EditItem
					bIsDataItem = False
				Case ListItemType.Header
					' Header and footer rows count as data items, so their text is HTML-encoded
					' too.
					bIsDataItem = True
				Case ListItemType.Footer
					bIsDataItem = True
				Case ListItemType.Pager
					bIsDataItem = False
				Case ListItemType.Separator
					bIsDataItem = False
			End Select

			If bIsDataItem Then
				For Each myCell As TableCell In item.Cells
					If myCell.Controls.Count <> 0 Then
						For Each myControl As Control In myCell.Controls
							' The comparison is on the exact type, so controls derived from
							' Button, HyperLink, LinkButton or Label are not touched.
							If myControl.[GetType]() Is GetType(Button) Then
								Dim myButton As Button = CType(myControl, Button)
								myButton.Text = HttpUtility.HtmlEncode(myButton.Text)

							ElseIf myControl.[GetType]() Is GetType(HyperLink) Then
								Dim myHyperLink As HyperLink = CType(myControl, HyperLink)
								myHyperLink.Text = HttpUtility.HtmlEncode(myHyperLink.Text)

							ElseIf myControl.[GetType]() Is GetType(LinkButton) Then
								Dim myLinkButton As LinkButton = CType(myControl, LinkButton)
								myLinkButton.Text = HttpUtility.HtmlEncode(myLinkButton.Text)

							ElseIf myControl.[GetType]() Is GetType(Label) Then
								Dim myLabel As Label = CType(myControl, Label)

								' Labels are only recolored when their text is exactly "Not
								' Installed"; their text is not encoded.
								If myLabel.Text.Equals("Not Installed") Then
									myLabel.ForeColor = Color.Red
								End If
							End If
						Next
					ElseIf Not myCell.Text.ToLower().Trim().Equals("&nbsp;") Then
						' Cells whose trimmed, lower-cased text is "&nbsp;" are skipped, so the
						' empty-cell placeholder is not turned into the visible text "&amp;nbsp;".
						myCell.Text = HttpUtility.HtmlEncode(myCell.Text)
					End If
				Next
			End If
		End Sub
	End Class
End Namespace
