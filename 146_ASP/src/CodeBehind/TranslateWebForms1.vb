Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/TranslateWebForms.ascx (ASP.interface_base_usercontrols_translatewebforms_ascx): the controls its compiled class assigns and the handlers it wires.
    ''' </summary>
    Public Class TranslateWebForms1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents LabelSelectedLanguage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelSelectedLanguageDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelWebForms As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListWebForms As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents ButtonAutoTranslate As SolneZa.SDK.Web.UI.Button
        Protected WithEvents TabControls As Telerik.Web.UI.RadTab
        Protected WithEvents TabOther As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripLanguageDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents TreeViewControls As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPaneLeft As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitBar1 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents RepeaterAttributes As System.Web.UI.WebControls.Repeater
        Protected WithEvents RadPaneRight As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitter1 As Telerik.Web.UI.RadSplitter
        Protected WithEvents PageViewWebFormControls As Telerik.Web.UI.RadPageView
        Protected WithEvents TreeViewOther As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPane1 As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitBar2 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents RepeaterOther As System.Web.UI.WebControls.Repeater
        Protected WithEvents RadPane2 As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitter2 As Telerik.Web.UI.RadSplitter
        Protected WithEvents PageViewWebFormOther As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageWebFormDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Protected Sub AutoTranslateItem(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

        Protected Sub LinkButtonLoad(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

    End Class
End Namespace
