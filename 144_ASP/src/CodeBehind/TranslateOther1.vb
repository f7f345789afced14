Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/TranslateOther.ascx (ASP.interface_base_usercontrols_translateother_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class TranslateOther1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents LabelSelectedLanguage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelSelectedLanguageDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelResources As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListResources As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents ButtonAutoTranslate As SolneZa.SDK.Web.UI.Button
        Protected WithEvents TabMessages As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripLanguageDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents TreeViewMessages As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPane1 As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitBar1 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelNameDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOriginalTextDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTranslatedText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTranslatedText As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LinkButtonAutoTranslateText As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents PanelOther As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadPane2 As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitter1 As Telerik.Web.UI.RadSplitter
        Protected WithEvents PageViewMessages As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageOther As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
