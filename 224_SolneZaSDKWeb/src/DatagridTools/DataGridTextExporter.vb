Imports System.IO
Imports System.Web.UI.WebControls
Imports System.Web.UI

Namespace DatagridTools
 ''' <summary>
 ''' Sends the grid's visible columns as tab-separated text in a .txt attachment: a header line
 ''' first, then one line per row.
 ''' </summary>
 Public Class DataGridTextExporter
		Inherits DataGridExporterBase

		Public Sub New(ByVal dg As UI.RadGrid, ByVal pg As Page)
			MyBase.New(dg, pg)

		End Sub
        Public Sub New(dg As UI.RadGrid)
            MyBase.New(dg)
        End Sub
		Public Overrides Sub Export()
			' With no name given, the file is "export.txt".
			Export("export")
		End Sub
		Public Overloads Sub Export(ByVal reportName As String)
			ClearChildControls(MyDataGrid)
			MyDataGrid.EnableViewState = False
			CurrentPage.Response.Clear()
			CurrentPage.Response.Buffer = True
			Dim attachment As String = reportName.Replace(" "c, "_"c).Replace("/", String.Empty).Replace(",", String.Empty).Replace(":", String.Empty).Replace("?", String.Empty).Replace("\", String.Empty).Replace("*", String.Empty).Replace("<", String.Empty).Replace(">", String.Empty).Replace("|", String.Empty)
			CurrentPage.Response.AddHeader("Content-Disposition", "attachment;filename=" + attachment + ".txt")
			CurrentPage.Response.ContentType = "text/plain"
			Dim window As New StringWriter()
			Dim line As String = String.Empty
			Dim idx As Integer

			' The header line joins the visible column headers with tabs. For example, visible
			' columns "Name" and "Size" give "Name<TAB>Size".
			For Each column As Telerik.Web.UI.GridColumn In MyDataGrid.MasterTableView.Columns
				If column.Visible Then
					' A tab goes before every column after the first non-empty text, so fields
					' stay aligned with the header.
					If Not line.Equals(String.Empty) Then
						line += vbTab
					End If
					line += column.HeaderText
				End If
			Next
			window.WriteLine(line)

			For Each item As Telerik.Web.UI.GridItem In MyDataGrid.MasterTableView.Items
				line = String.Empty
				For idx = 0 To MyDataGrid.MasterTableView.Columns.Count - 1
					If MyDataGrid.MasterTableView.Columns(idx).Visible Then
						If Not line.Equals(String.Empty) Then
							line += vbTab
						End If

						' Data cells sit two positions after their column index in each row, so
						' column 0 reads cell 2 and column 3 reads cell 5.
						Dim cell As Telerik.Web.UI.GridTableCell = CType(item.Cells(idx + 2), Telerik.Web.UI.GridTableCell)
						Dim cellText As String = cell.Text
						' Only the exact, case-sensitive "&nbsp;" placeholder is blanked.
						If cellText.Equals("&nbsp;") Then
							cellText = String.Empty
						End If
						' Cell text is written as-is, so a tab or line break inside it shifts the
						' fields of that line.
						line += cellText
					End If
				Next
				window.WriteLine(line)
			Next
			CurrentPage.Response.Write(window.ToString())
			' Response.End stops the request here, so nothing else is written after the text.
			CurrentPage.Response.End()
		End Sub

		''' <summary>
		''' Removes or flattens controls the same way as the Excel exporter. Children go first and
		''' the walk is backwards, so removals do not disturb indexes still to be visited.
		''' </summary>
		Private Sub RemoveControls(ByVal target As Control)
			For i As Integer = target.Controls.Count - 1 To 0 Step -1
				RemoveControls(target.Controls(i))
			Next
			If target.[GetType]() Is GetType(LinkButton) Then
				Dim l As New LiteralControl()
				target.Parent.Controls.Add(l)
				l.Text = CType(target, LinkButton).Text
				target.Parent.Controls.Remove(target)
			ElseIf target.[GetType]() Is GetType(Button) Then
				target.Parent.Controls.Remove(target)

			ElseIf TypeOf target Is ListControl Then
				Dim l As New LiteralControl()
				target.Parent.Controls.Add(l)
				Try
					l.Text = CType(target, ListControl).SelectedItem.Text
				Catch
				End Try
				target.Parent.Controls.Remove(target)
			End If
		End Sub

		''' <summary>
		''' Drops button columns from the back, then flattens the remaining controls, before the
		''' grid is read for export.
		''' </summary>
		Protected Sub ClearChildControls(ByVal dg As UI.RadGrid)

			For i As Integer = dg.Columns.Count - 1 To 0 Step -1
				Dim c As Telerik.Web.UI.GridColumn = dg.Columns(i)
				Dim toCheck As Object = c
				If TypeOf toCheck Is Telerik.Web.UI.GridButtonColumn Then
					dg.Columns.Remove(c)
				End If
			Next
			RemoveControls(dg)
		End Sub
	End Class
End Namespace
