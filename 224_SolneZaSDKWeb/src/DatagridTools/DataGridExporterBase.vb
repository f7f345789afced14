Imports System.Web.UI

Namespace DatagridTools
	''' <summary>
	''' Holds the grid and page that each exporter writes from; each subclass supplies its own
	''' Export.
	''' </summary>
	Public MustInherit Class DataGridExporterBase
        Protected MyDataGrid As UI.RadGrid
        Protected CurrentPage As Page

		Public MustOverride Sub Export()

        Public Sub New(dg As UI.RadGrid, pg As Page)
            MyDataGrid = dg
            CurrentPage = pg
        End Sub
        Public Sub New(dg As UI.RadGrid)
            MyDataGrid = dg
            ' The page is taken from the grid, so the grid must already be attached to a page.
            CurrentPage = dg.Page
        End Sub
    End Class
End Namespace
