''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/Grid/Grid.ascx (markup in 052): a RadGrid under a
''' tab tool bar, bound to the objects of the class that DataSourceClass names.
''' </summary>
Public Class Grid
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManagerGrid As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
    Protected WithEvents PanelContainer As System.Web.UI.WebControls.Panel
    Protected WithEvents TabToolBar1 As TabToolBar
    Protected WithEvents ContainerBody As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents WebGrid As Telerik.Web.UI.RadGrid
    Protected WithEvents HiddenFieldGridSettings As System.Web.UI.WebControls.HiddenField
    Protected WithEvents HiddenFieldSelectedColumns As System.Web.UI.WebControls.HiddenField

    Public Property DataSourceClass As String
    Public Property CanAddNew As Boolean
    Public Property OnRowClickUrl As String
    Public Property AddNewUrl As String
    Public Property EnableGridSettings As Boolean
    Public Property EnableRowSelection As Boolean
    Public Property EnableMultiRowSelection As Boolean
    Public Property EnableSelectAll As Boolean
    Public Property EnableMaxHeight As Boolean
    Public Property DataSourceAssembly As String
    Public Property EnableCache As Boolean
    Public Property EnableExport As Boolean
    Public Property EnableFiltering As Boolean
    Public Property EnableGrouping As Boolean
    Public Property EnablePaging As Boolean
    Public Property EnableRefresh As Boolean
    Public Property EnableSorting As Boolean
    Public Property ShowFooter As Boolean
    Public Property ShowHeader As Boolean
    Public Property AlwaysShowMessage As Boolean
    Public Property EnableAutoResize As Boolean
    Public Property EnableDragAndDrop As Boolean
    Public Property PostBackOnRowClick As Boolean
    Public Property ShowCursorOnMouseOverRow As Boolean
    Public Property SkipMVC As Boolean

    Public ReadOnly Property Grid As Telerik.Web.UI.RadGrid
        Get
            Return WebGrid
        End Get
    End Property

    Public ReadOnly Property ToolBar As TabToolBar
        Get
            Return TabToolBar1
        End Get
    End Property

End Class
