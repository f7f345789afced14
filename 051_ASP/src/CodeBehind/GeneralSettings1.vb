''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/GeneralSettings.ascx (ASP.interface_base_usercontrols_generalsettings_ascx): a site map of
''' the pages placed under the current page (SitePages ParentModuleId/ParentPageId) that show on
''' the menu, in their sort order, each linking to its page.
''' </summary>
Public Class GeneralSettings1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadSiteMap1 As Telerik.Web.UI.RadSiteMap
    Protected WithEvents DivDetail As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        Dim current = CType(Page, SolneZa.SDK.Web.UI.Page)
        Dim rows = SolneZa.SDK.Web.Utility.GetSiteMap().Select(String.Format("ParentModuleId = '{0}' AND ParentPageId = {1} AND ShowOnMenu = 1", current.ModuleId.Replace("'", "''"), current.PageId), "SortOrder")
        For Each row As DataRow In rows
            RadSiteMap1.Nodes.Add(New Telerik.Web.UI.RadTreeNode() With {.Text = CStr(row("DisplayName")), .NavigateUrl = CStr(row("PageUrl"))})
        Next
    End Sub

End Class
