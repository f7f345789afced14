Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemBuilder.aspx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itembuilder_aspx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ItemBuilder
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents HiddenFieldItems As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents GridItems As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

    End Class
End Namespace
