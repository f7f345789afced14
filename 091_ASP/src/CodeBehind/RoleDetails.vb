Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/RoleDetails.ascx (ASP.interface_base_usercontrols_roledetails_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class RoleDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents TabRoleInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabResellerOptions As Telerik.Web.UI.RadTab
        Protected WithEvents TabRoleMembers As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripRoleDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelRoleOwnerId As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelRoleOwnerIdDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLinkOwnerIdDisplay As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents TROwnerInfo As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelRoleName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxRoleName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorRoleName As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents CheckBoxIsSubAdminRole As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRIsSubAdminRole As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxRoleEnabled As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelPermissions As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadTreeViewPermissions As Telerik.Web.UI.RadTreeView
        Protected WithEvents RecordInformation1 As ASP.interface_base_usercontrols_recordinformation_ascx
        Protected WithEvents PageViewRoleInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents LabelThemeLimit As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxThemeLimit As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents PageViewResellerOptions As Telerik.Web.UI.RadPageView
        Protected WithEvents GridMembers As ASP.interface_base_usercontrols_users_ascx
        Protected WithEvents PageViewRoleMembers As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageRoleDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
