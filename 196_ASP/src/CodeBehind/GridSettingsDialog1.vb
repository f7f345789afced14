Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Grid/GridSettingsDialog.ascx (ASP.interface_base_usercontrols_grid_gridsettingsdialog_ascx): the data source
    ''' columns of the grid's class (query string "class") as check boxes, those of "selected_columns"
    ''' checked; Save hands the checked ones back to the grid's page and closes the dialog.
    ''' </summary>
    Public Class GridSettingsDialog1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelMessage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadTreeViewDatasourceColumns As Telerik.Web.UI.RadTreeView
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
            If TabToolBar1.ButtonDelete IsNot Nothing Then TabToolBar1.ButtonDelete.Visible = False
            ' The tree keeps no nodes between requests: they are built before the posted check boxes apply.
            Try
                FillColumns(Request.QueryString("class"), If(Request.QueryString("selected_columns"), String.Empty))
            Catch ex As Exception
                LabelMessage.Text = HttpUtility.HtmlEncode(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' One check box node per column of the class; with none selected, the class's default ones are checked.
        ''' </summary>
        Protected Sub FillColumns(className As String, selectedColumns As String)
            Dim selected As New HashSet(Of String)(selectedColumns.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries))
            RadTreeViewDatasourceColumns.Nodes.Clear()
            For Each field As SolneZa.SDK.Objects.DataSourceField In SolneZa.SDK.Objects.DataSourceField.GetDataSourceFields(className)
                RadTreeViewDatasourceColumns.Nodes.Add(New Telerik.Web.UI.RadTreeNode() With {.Text = HttpUtility.HtmlEncode(field.HeaderText), .Value = field.FieldName,
                    .Checked = If(selected.Count = 0, field.IsDefault, selected.Contains(field.FieldName))})
            Next
        End Sub

        ''' <summary>The checked columns, comma-separated, as the grid passes them in selected_columns.</summary>
        Protected Function GetSelectedColumns() As String
            Return String.Join(",", RadTreeViewDatasourceColumns.Nodes.Cast(Of Telerik.Web.UI.RadTreeNode)().Where(Function(n) n.Checked).Select(Function(n) n.Value))
        End Function

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            ' The grid's page named the field that takes the value (window.DialogReturnValueField).
            Page.ClientScript.RegisterStartupScript(GetType(GridSettingsDialog1), "ReturnValue",
                "var opener=window.parent||window.opener;var f=opener.document.getElementById(opener.DialogReturnValueField);if(f)f.value=" &
                HttpUtility.JavaScriptStringEncode(GetSelectedColumns(), True) & ";CancelGridSettings();", True)
        End Sub

    End Class
End Namespace
