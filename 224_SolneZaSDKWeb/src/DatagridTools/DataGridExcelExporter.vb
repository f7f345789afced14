Imports System.IO
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace DatagridTools
	''' <summary>
	''' Produces an HTML document that Excel can open and sends it as an .xls attachment.
	''' </summary>
	Public Class DataGridExcelExporter
		Inherits DataGridExporterBase
		Public Sub New(ByVal dg As UI.RadGrid, ByVal pg As Page)
			MyBase.New(dg, pg)

		End Sub
        Public Sub New(dg As UI.RadGrid)
            MyBase.New(dg)
        End Sub
		Public Overrides Sub Export()
			' With an empty report name, the file is named ".xls" and the title row is empty.
			Export(String.Empty)
		End Sub

		''' <summary>
		''' Inlines ~/styles/stylesheet.css into a style block so the exported file keeps its
		''' styling without a link. It leaves the body open, so RearDecorator must be called after
		''' the grid is rendered.
		''' </summary>
		Protected Sub FrontDecorator(ByVal writer As HtmlTextWriter)
			writer.WriteFullBeginTag("html")
			writer.WriteFullBeginTag("head")
			writer.RenderBeginTag(HtmlTextWriterTag.Style)
			writer.Write(vbLf)
			' The path is resolved through CurrentPage, so the stylesheet file has to exist on
			' disk or the export fails here.
			Dim style As StreamReader = File.OpenText(CurrentPage.MapPath("~/styles/stylesheet.css"))
			Dim curLine As String = style.ReadLine()

			Do While curLine IsNot Nothing
				writer.WriteLine(curLine)
				curLine = style.ReadLine()
			Loop

			style.Close()
			writer.Write(vbLf)
			writer.RenderEndTag() 'style
			writer.WriteEndTag("head")
			writer.WriteFullBeginTag("body")
		End Sub

		Protected Sub RearDecorator(ByVal writer As HtmlTextWriter)
			writer.WriteEndTag("body")
			writer.WriteEndTag("html")
		End Sub

		''' <summary>
		''' The order matters: interactive controls are stripped and view state is turned off before
		''' rendering, and the buffered response is cleared before headers are added.
		''' </summary>
		Public Overloads Sub Export(ByVal reportName As String)
			ClearChildControls(MyDataGrid)
			MyDataGrid.EnableViewState = False
			CurrentPage.Response.Clear()
			CurrentPage.Response.Buffer = True
			' Spaces become underscores and characters not allowed in file names are dropped. For
			' example, "Sales Q1/Q2: A*B" becomes "Sales_Q1Q2_AB".
			Dim attachment As String = reportName.Replace(" "c, "_"c).Replace("/", String.Empty).Replace(",", String.Empty).Replace(":", String.Empty).Replace("?", String.Empty).Replace("\", String.Empty).Replace("*", String.Empty).Replace("<", String.Empty).Replace(">", String.Empty).Replace("|", String.Empty)
			CurrentPage.Response.AddHeader("Content-Disposition", "attachment;filename=" + attachment + ".xls")
			CurrentPage.Response.ContentType = "application/msexcel"
			Dim window As New StringWriter()
			Dim writer As New HtmlTextWriter(window)
			FrontDecorator(writer)

			' Allows for a Bold Report Name
			writer.Write(vbTab & "<tr style='mso-number-format:\@;'>" & "<td colspan=" & MyDataGrid.Columns.Count & " class=HEADER><b>" & reportName & "</b></td></tr>" + vbCr & vbLf + vbTab + vbTab + vbCr & vbLf & "<tr><td colspan=" & MyDataGrid.Columns.Count & ">" & vbCr & vbLf)
			' The grid is rendered into the StringWriter, not straight to the response, so the
			' decorators can wrap it first.
			MyDataGrid.RenderControl(writer)

			RearDecorator(writer)
			CurrentPage.Response.Write(window.ToString())
			CurrentPage.Response.End()
		End Sub

		''' <summary>
		''' Works depth-first, children before parent, and walks backwards so removals do not shift
		''' indexes not yet visited. LinkButtons and list controls become plain text literals
		''' appended at the end of the parent; Buttons are dropped.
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
					' If no item is selected, the exception is swallowed and the literal stays
					' empty.
					l.Text = CType(target, ListControl).SelectedItem.Text
				Catch
				End Try
				target.Parent.Controls.Remove(target)
			End If
		End Sub

		Protected Sub ClearChildControls(ByVal dg As UI.RadGrid)

			' Walks backwards because columns are removed during the loop.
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
