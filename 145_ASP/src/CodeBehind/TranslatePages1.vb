Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/TranslatePages.ascx (ASP.interface_base_usercontrols_translatepages_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class TranslatePages1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelSelectedLanguageDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelSelectedLanguage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadTabStripLanguageDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabPages As Telerik.Web.UI.RadTab
        Protected WithEvents TabCategories As Telerik.Web.UI.RadTab
        Protected WithEvents TabGridColumns As Telerik.Web.UI.RadTab
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents RadMultiPagePages As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PageViewPages As Telerik.Web.UI.RadPageView
        Protected WithEvents RadSplitter1 As Telerik.Web.UI.RadSplitter
        Protected WithEvents RadSplitBar1 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents RadPaneLeft As Telerik.Web.UI.RadPane
        Protected WithEvents TreeViewPages As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPaneRight As Telerik.Web.UI.RadPane
        Protected WithEvents PanelPageTitle As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelOriginalPageTitle As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalPageTitleDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTranslatedTitle As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTranslatedTitle As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LinkButtonAutoTranslatePageTitle As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents PanelPageIcon As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelOriginalIconText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalIconTextDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTranslatedIconText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTranslatedIconText As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelOriginalIconDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalIconDescriptionDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTranslatedIconDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTranslatedIconDescription As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LinkButtonAutoTranslateIcon As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents PageViewCategories As Telerik.Web.UI.RadPageView
        Protected WithEvents RadSplitter2 As Telerik.Web.UI.RadSplitter
        Protected WithEvents RadSplitBar2 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents RadPane1 As Telerik.Web.UI.RadPane
        Protected WithEvents TreeViewCategories As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPane2 As Telerik.Web.UI.RadPane
        Protected WithEvents PanelCategory As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelOriginalCategory As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalCategoryDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTranslatedCategory As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTranslatedCategory As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LinkButtonAutoTranslateCategory As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents PageViewGridColumns As Telerik.Web.UI.RadPageView
        Protected WithEvents RadSplitter3 As Telerik.Web.UI.RadSplitter
        Protected WithEvents RadSplitBar3 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents RadPane3 As Telerik.Web.UI.RadPane
        Protected WithEvents TreeViewGridColumns As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPane4 As Telerik.Web.UI.RadPane
        Protected WithEvents PanelColumn As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelOriginalColumn As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalColumnDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTranslatedColumn As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTranslatedColumn As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LinkButtonAutoTranslateColumn As SolneZa.SDK.Web.UI.LinkButton

    End Class
End Namespace
