Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemBuilder.aspx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itembuilder_aspx): the controls its compiled class assigns, and the
    ''' page logic: the custom items the opener's field holds (posted into HiddenFieldItems) listed in the grid.
    ''' </summary>
    Public Class ItemBuilder
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents HiddenFieldItems As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents GridItems As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock


        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If String.IsNullOrEmpty(HiddenFieldItems.Value) OrElse GridItems.Grid Is Nothing Then Return
            GridItems.Grid.DataSource = SolneZa.SDK.Misc.ObjectXml.XmlToObject(HiddenFieldItems.Value, GetType(SolneZa.SDK.Web.DynamicForms.CustomDataSourceItem()))
            GridItems.Grid.DataBind()
        End Sub
    End Class
End Namespace
