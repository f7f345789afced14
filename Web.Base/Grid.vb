''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/Grid/Grid.ascx (markup in 052): a RadGrid under a
''' tab tool bar, bound to the objects of the class that DataSourceClass names and showing its data
''' source fields (table DataSourceFields) as columns, with the page's settings applied. With grid
''' settings on, the columns checked in the grid settings dialog come back in the field the dialog fills
''' (window.DialogReturnValueField) with the page's AJAX request or postback naming this grid
''' (window.DialogUniqueId).
''' </summary>
Public Class Grid
    Inherits SolneZa.SDK.Web.UI.UserControl
    Implements IPostBackEventHandler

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
    Public Property EnableFiltering As Boolean = True
    Public Property EnableGrouping As Boolean
    Public Property EnablePaging As Boolean = True
    Public Property EnableRefresh As Boolean
    Public Property EnableSorting As Boolean = True
    Public Property ShowFooter As Boolean
    Public Property ShowHeader As Boolean = True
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

    ''' <summary>The field the grid settings dialog writes the checked columns into.</summary>
    Private ReadOnly Property ReturnValueField As String
        Get
            Return ClientID & "ReturnValue"
        End Get
    End Property

    Private _bound As Boolean

    ''' <summary>
    ''' Hands the page's settings on to the RadGrid and gives it a column for each data source field
    ''' of DataSourceClass (shown: the default ones), after a check box column where more than one
    ''' row may be picked.
    ''' </summary>
    Protected Overrides Sub OnInit(e As EventArgs)
        MyBase.OnInit(e)
        WebGrid.AllowPaging = EnablePaging
        WebGrid.AllowSorting = EnableSorting
        WebGrid.AllowFilteringByColumn = EnableFiltering
        WebGrid.ShowHeader = ShowHeader
        WebGrid.ShowFooter = ShowFooter
        WebGrid.ClientSettings.Selecting.AllowRowSelect = EnableRowSelection
        WebGrid.AllowMultiRowSelection = EnableMultiRowSelection
        If EnableRowSelection AndAlso EnableMultiRowSelection Then WebGrid.Columns.Add(New Telerik.Web.UI.GridClientSelectColumn())
        If String.IsNullOrEmpty(DataSourceClass) Then Return
        For Each field As SolneZa.SDK.Objects.DataSourceField In SolneZa.SDK.Objects.DataSourceField.GetDataSourceFields(DataSourceClass)
            If field.RequiredPermissions.Length > 0 AndAlso Not SolneZa.SDK.Security.SecurityManager.UserHasGroupPermissions(SolneZa.SDK.Session.GetCurrentUser(), field.RequiredPermissions) Then Continue For
            WebGrid.Columns.Add(New Telerik.Web.UI.GridBoundColumn() With {.UniqueName = field.FieldName, .DataField = field.FieldName, .HeaderText = HttpUtility.HtmlEncode(field.HeaderText), .Visible = field.IsDefault})
        Next
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        If Not EnableGridSettings Then Return
        If HiddenFieldSelectedColumns.Value <> String.Empty Then ShowColumns(HiddenFieldSelectedColumns.Value)
        ScriptManager.RegisterHiddenField(Page, ReturnValueField, String.Empty)
        If SolneZaPage IsNot Nothing AndAlso SolneZaPage.DefaultAjaxManager IsNot Nothing Then AddHandler SolneZaPage.DefaultAjaxManager.AjaxRequest, AddressOf DialogAjaxRequest
    End Sub

    ''' <summary>
    ''' The add link (AddNewUrl, its $[…] filled in by the page's Load) goes on the tool bar; rows
    ''' the page gave and did not bind are bound.
    ''' </summary>
    Protected Overrides Sub OnPreRender(e As EventArgs)
        If CanAddNew AndAlso Not String.IsNullOrEmpty(AddNewUrl) Then TabToolBar1.ToolBar.Items.Add(New Telerik.Web.UI.RadToolBarButton() With {.Text = "New", .Value = "new", .NavigateUrl = ResolveUrl(AddNewUrl)})
        If Not _bound AndAlso WebGrid.DataSource IsNot Nothing Then WebGrid.DataBind()
        MyBase.OnPreRender(e)
    End Sub

    Private Sub WebGrid_DataBound(sender As Object, e As EventArgs) Handles WebGrid.DataBound
        _bound = True
    End Sub

    Private Sub DialogAjaxRequest(sender As Object, e As Telerik.Web.UI.AjaxRequestEventArgs)
        If e.Argument = UniqueID Then ShowColumns(Request.Form(ReturnValueField))
    End Sub

    Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
        ShowColumns(Request.Form(ReturnValueField))
    End Sub

    ''' <summary>
    ''' Keeps the checked columns (the dialog gets them as selected_columns when it opens again) and
    ''' shows only those of the grid's columns.
    ''' </summary>
    Protected Sub ShowColumns(selectedColumns As String)
        If selectedColumns Is Nothing Then Return
        HiddenFieldSelectedColumns.Value = selectedColumns
        Dim selected As New HashSet(Of String)(selectedColumns.Split(","c))
        For Each column As Telerik.Web.UI.GridColumn In WebGrid.Columns
            If column.DataField <> String.Empty Then column.Visible = selected.Contains(column.DataField)
        Next
    End Sub

End Class
