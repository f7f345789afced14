Option Strict On
Option Explicit On

Imports System.Web.UI
Imports Telerik.Web.UI
Imports SolneZaUI = SolneZa.SDK.Web.UI

Namespace ASP
Public Class interface_base_usercontrols_translatepages_ascx
    Inherits Global.Web.Base.TranslatePages1

    Private Shared ReadOnly TableStartHtml As String = vbCrLf & Space(24) & "<table class=""Table"" border=""0"" cellpadding=""0"" cellspacing=""0"">" &
        vbCrLf & Space(28) & "<tr>" &
        vbCrLf & Space(32) & "<td class=""SolneZa_VerticalSpacer"" colspan=""2"">" &
        vbCrLf & Space(32) & "</td>" &
        vbCrLf & Space(28) & "</tr>" &
        vbCrLf & Space(28) & "<tr>" &
        vbCrLf & Space(32) & "<td class=""FieldName"">" &
        vbCrLf & Space(36)

    Private Shared ReadOnly FieldValueHtml As String = vbCrLf & Space(32) & "</td>" &
        vbCrLf & Space(32) & "<td class=""FieldValue"">" &
        vbCrLf & Space(36)

    Private Shared ReadOnly FieldNameTopHtml As String = vbCrLf & Space(32) & "</td>" &
        vbCrLf & Space(28) & "</tr>" &
        vbCrLf & Space(28) & "<tr>" &
        vbCrLf & Space(32) & "<td class=""FieldName Top"">" &
        vbCrLf & Space(36)

    Private Shared ReadOnly FieldNameHtml As String = vbCrLf & Space(32) & "</td>" &
        vbCrLf & Space(28) & "</tr>" &
        vbCrLf & Space(28) & "<tr>" &
        vbCrLf & Space(32) & "<td class=""FieldName"">" &
        vbCrLf & Space(36)

    Private Shared ReadOnly ButtonRowHtml As String = vbCrLf & Space(32) & "</td>" &
        vbCrLf & Space(28) & "</tr>" &
        vbCrLf & Space(28) & "<tr>" &
        vbCrLf & Space(32) & "<td class=""FieldName"">" &
        vbCrLf & Space(32) & "</td>" &
        vbCrLf & Space(32) & "<td class=""FieldValue"">" &
        vbCrLf & Space(36)

    Private Shared ReadOnly TableEndHtml As String = vbCrLf & Space(32) & "</td>" &
        vbCrLf & Space(28) & "</tr>" &
        vbCrLf & Space(28) & "<tr>" &
        vbCrLf & Space(32) & "<td class=""SolneZa_VerticalSpacer"" colspan=""2"">" &
        vbCrLf & Space(32) & "</td>" &
        vbCrLf & Space(28) & "</tr>" &
        vbCrLf & Space(24) & "</table>" &
        vbCrLf & Space(20)

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/TranslatePages.ascx"
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''SupportAutoEvents property.
    '''</summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global_asax)
        End Get
    End Property

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub

    Private Sub BuildControlTree(ByVal control As interface_base_usercontrols_translatepages_ascx)
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(BuildRadAjaxManager1())
        parser.AddParsedSubObject(BuildWhitespace(0))
        parser.AddParsedSubObject(BuildRadScriptBlock1())
        parser.AddParsedSubObject(BuildWhitespace(0))
        parser.AddParsedSubObject(BuildPanelContainer())
    End Sub

#Region "Helpers"
    Private Shared Function BuildWhitespace(ByVal indent As Integer) As LiteralControl
        Return New LiteralControl(vbCrLf & Space(indent))
    End Function

    Private Shared Function BuildAjaxSetting(ByVal ajaxControlID As String, ByVal ParamArray updatedControlIDs() As String) As AjaxSetting
        Dim setting As New AjaxSetting()
        setting.AjaxControlID = ajaxControlID
        For Each controlID As String In updatedControlIDs
            Dim updatedControl As New AjaxUpdatedControl()
            updatedControl.ControlID = controlID
            setting.UpdatedControls.Add(updatedControl)
        Next
        Return setting
    End Function

    Private Function BuildLabel(ByVal id As String, ByVal text As String) As SolneZaUI.Label
        Dim label As New SolneZaUI.Label()
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = id
        If text IsNot Nothing Then
            label.Text = text
        End If
        Return label
    End Function

    Private Function BuildTextArea(ByVal id As String, ByVal maxLength As Integer) As SolneZaUI.TextBox
        Dim textBox As New SolneZaUI.TextBox()
        textBox.SkinID = "TextAreaWrap"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = id
        textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        textBox.MaxLength = maxLength
        Return textBox
    End Function

    Private Function BuildAutoTranslateButton(ByVal id As String, ByVal hidden As Boolean) As SolneZaUI.LinkButton
        Dim button As New SolneZaUI.LinkButton()
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = id
        If hidden Then
            button.Visible = False
        End If
        button.Text = "[ Auto Translate ]"
        button.ToolTip = "Translate automatically using the Google translation service"
        Return button
    End Function

    Private Function BuildTreeView(ByVal id As String) As RadTreeView
        Dim treeView As New RadTreeView()
        treeView.SkinID = "RadTreeView"
        treeView.ApplyStyleSheetSkin(Me.Page)
        treeView.ID = id
        Return treeView
    End Function

    Private Function BuildSplitBar(ByVal id As String) As RadSplitBar
        Dim splitBar As New RadSplitBar()
        splitBar.ApplyStyleSheetSkin(Me.Page)
        splitBar.ID = id
        splitBar.CollapseMode = SplitBarCollapseMode.Backward
        Return splitBar
    End Function

    Private Function BuildTab(ByVal id As String, ByVal text As String, ByVal pageViewID As String) As RadTab
        Dim tab As New RadTab()
        tab.ApplyStyleSheetSkin(Me.Page)
        CType(tab, IAttributeAccessor).SetAttribute("ID", id)
        tab.Text = text
        tab.PageViewID = pageViewID
        Return tab
    End Function
#End Region

#Region "Ajax and script"
    Private Function BuildRadAjaxManager1() As RadAjaxManagerProxy
        Dim manager As New RadAjaxManagerProxy()
        RadAjaxManager1 = manager
        manager.ID = "RadAjaxManager1"
        manager.AjaxSettings.Add(BuildAjaxSetting("TreeViewPages", "TreeViewPages", "PanelPageTitle", "PanelPageIcon"))
        manager.AjaxSettings.Add(BuildAjaxSetting("LinkButtonAutoTranslatePageTitle", "PanelPageTitle"))
        manager.AjaxSettings.Add(BuildAjaxSetting("LinkButtonAutoTranslateIcon", "PanelPageIcon"))
        manager.AjaxSettings.Add(BuildAjaxSetting("TreeViewCategories", "TreeViewCategories", "PanelCategory"))
        manager.AjaxSettings.Add(BuildAjaxSetting("LinkButtonAutoTranslateCategory", "PanelCategory"))
        manager.AjaxSettings.Add(BuildAjaxSetting("TreeViewGridColumns", "TreeViewGridColumns", "PanelColumn"))
        manager.AjaxSettings.Add(BuildAjaxSetting("LinkButtonAutoTranslateColumn", "PanelColumn"))
        Return manager
    End Function

    Private Function BuildRadScriptBlock1() As RadScriptBlock
        Dim scriptBlock As New RadScriptBlock()
        RadScriptBlock1 = scriptBlock
        scriptBlock.ID = "RadScriptBlock1"
        scriptBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderRadScriptBlock1))
        Return scriptBlock
    End Function

    Private Sub RenderRadScriptBlock1(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "   function ")
        writer.Write(Me.ClientID)
        writer.Write("OnClientTabSelected(sender, args){" & vbCrLf &
                     "     SolneZa.LayoutManager.resizeHeaders();" & vbCrLf &
                     "   }" & vbCrLf &
                     "   function ")
        writer.Write(Me.ClientID)
        writer.Write("Resize(){" & vbCrLf & "        var multiPage =  $find(""")
        writer.Write(RadMultiPagePages.ClientID)
        writer.Write(""");" & vbCrLf &
                     "        if(multiPage.get_selectedIndex()==0)" & vbCrLf &
                     "            SolneZa.LayoutManager.resizeSplitter('")
        writer.Write(RadSplitter1.ClientID)
        writer.Write("');" & vbCrLf &
                     "        else if(multiPage.get_selectedIndex()==1)" & vbCrLf &
                     "            SolneZa.LayoutManager.resizeSplitter('")
        writer.Write(RadSplitter2.ClientID)
        writer.Write("');" & vbCrLf &
                     "        else if(multiPage.get_selectedIndex()==2)" & vbCrLf &
                     "            SolneZa.LayoutManager.resizeSplitter('")
        writer.Write(RadSplitter3.ClientID)
        writer.Write("');" & vbCrLf &
                     "    }" & vbCrLf &
                     vbCrLf &
                     "    function webFormsPageInit() {" & vbCrLf &
                     "        SolneZa.LayoutManager.showPageLoadingCover(""body"");" & vbCrLf &
                     "        SolneZa.LayoutManager.addHeaderResizeScript(")
        writer.Write(Me.ClientID)
        writer.Write("Resize);" & vbCrLf &
                     "    }" & vbCrLf &
                     vbCrLf &
                     "    if(window.FullScreenMode){" & vbCrLf &
                     "        webFormsPageInit();" & vbCrLf &
                     "    }" & vbCrLf &
                     "</script>" & vbCrLf)
    End Sub
#End Region

#Region "Container"
    Private Function BuildPanelContainer() As SolneZaUI.Panel
        Dim panel As New SolneZaUI.Panel()
        PanelContainer = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True

        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(4) & "<div>" &
            vbCrLf & Space(8) & "<table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" &
            vbCrLf & Space(12) & "<tr>" &
            vbCrLf & Space(16) & "<td class=""SolneZa_VerticalSpacer"" colspan=""2"">" &
            vbCrLf & Space(16) & "</td>" &
            vbCrLf & Space(12) & "</tr>" &
            vbCrLf & Space(12) & "<tr>" &
            vbCrLf & Space(16) & "<td class=""FieldName"">"))
        parser.AddParsedSubObject(BuildLabelSelectedLanguage())
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & Space(16) & "<td class=""FieldValue"">"))
        LabelSelectedLanguageDisplay = BuildLabel("LabelSelectedLanguageDisplay", Nothing)
        parser.AddParsedSubObject(LabelSelectedLanguageDisplay)
        parser.AddParsedSubObject(New LiteralControl("</td>" &
            vbCrLf & Space(12) & "</tr>" &
            vbCrLf & Space(12) & "<tr>" &
            vbCrLf & Space(16) & "<td class=""SolneZa_VerticalSpacer"" colspan=""2"">" &
            vbCrLf & Space(16) & "</td>" &
            vbCrLf & Space(12) & "</tr>" &
            vbCrLf & Space(8) & "</table>" &
            vbCrLf & Space(8)))
        parser.AddParsedSubObject(BuildRadTabStripLanguageDetails())
        parser.AddParsedSubObject(BuildWhitespace(8))
        parser.AddParsedSubObject(BuildTabToolBar1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & Space(4) & "</div>" & vbCrLf & Space(4)))
        parser.AddParsedSubObject(BuildRadMultiPagePages())
        parser.AddParsedSubObject(BuildWhitespace(0))
        Return panel
    End Function

    Private Function BuildLabelSelectedLanguage() As SolneZaUI.Label
        Dim label As New SolneZaUI.Label()
        LabelSelectedLanguage = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSelectedLanguage"
        label.EnableViewState = False
        label.Text = "Language:"
        Return label
    End Function

    Private Function BuildRadTabStripLanguageDetails() As RadTabStrip
        Dim tabStrip As New RadTabStrip()
        RadTabStripLanguageDetails = tabStrip
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripLanguageDetails"
        tabStrip.MultiPageID = "RadMultiPagePages"
        tabStrip.SelectedIndex = 0

        TabPages = BuildTab("TabPages", "Pages & Icons", "PageViewPages")
        TabPages.Selected = True
        tabStrip.Tabs.Add(TabPages)
        TabCategories = BuildTab("TabCategories", "Page Categories", "PageViewCategories")
        tabStrip.Tabs.Add(TabCategories)
        TabGridColumns = BuildTab("TabGridColumns", "Grid Columns", "PageViewGridColumns")
        tabStrip.Tabs.Add(TabGridColumns)
        Return tabStrip
    End Function

    Private Function BuildTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = CType(toolBar, Global.Web.Base.TabToolBar)
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.ID = "TabToolBar1"
        Return toolBar
    End Function

    Private Function BuildRadMultiPagePages() As RadMultiPage
        Dim multiPage As New RadMultiPage()
        RadMultiPagePages = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPagePages"
        multiPage.SelectedIndex = 0

        Dim parser As IParserAccessor = multiPage
        parser.AddParsedSubObject(BuildWhitespace(8))
        parser.AddParsedSubObject(BuildPageViewPages())
        parser.AddParsedSubObject(BuildWhitespace(8))
        parser.AddParsedSubObject(BuildPageViewCategories())
        parser.AddParsedSubObject(BuildWhitespace(8))
        parser.AddParsedSubObject(BuildPageViewGridColumns())
        parser.AddParsedSubObject(BuildWhitespace(4))
        Return multiPage
    End Function
#End Region

#Region "Pages tab"
    Private Function BuildPageViewPages() As RadPageView
        Dim pageView As New RadPageView()
        PageViewPages = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewPages"

        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(BuildWhitespace(12))
        parser.AddParsedSubObject(BuildRadSplitter1())
        parser.AddParsedSubObject(BuildWhitespace(8))
        Return pageView
    End Function

    Private Function BuildRadSplitter1() As RadSplitter
        Dim splitter As New RadSplitter()
        RadSplitter1 = splitter
        splitter.SkinID = "RadSplitter"
        splitter.ApplyStyleSheetSkin(Me.Page)
        splitter.ID = "RadSplitter1"
        splitter.BorderSize = 0
        splitter.Orientation = System.Web.UI.WebControls.Orientation.Vertical
        splitter.VisibleDuringInit = False
        splitter.PanesBorderSize = 0

        Dim parser As IParserAccessor = splitter
        parser.AddParsedSubObject(BuildWhitespace(16))
        parser.AddParsedSubObject(BuildRadPaneLeft())
        parser.AddParsedSubObject(BuildWhitespace(16))
        RadSplitBar1 = BuildSplitBar("RadSplitBar1")
        parser.AddParsedSubObject(RadSplitBar1)
        parser.AddParsedSubObject(BuildWhitespace(16))
        parser.AddParsedSubObject(BuildRadPaneRight())
        parser.AddParsedSubObject(BuildWhitespace(12))
        Return splitter
    End Function

    Private Function BuildRadPaneLeft() As RadPane
        Dim pane As New RadPane()
        RadPaneLeft = pane
        pane.SkinID = "RadPane"
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPaneLeft"
        pane.Width = New System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel)

        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(BuildWhitespace(20))
        TreeViewPages = BuildTreeView("TreeViewPages")
        parser.AddParsedSubObject(TreeViewPages)
        parser.AddParsedSubObject(BuildWhitespace(16))
        Return pane
    End Function

    Private Function BuildRadPaneRight() As RadPane
        Dim pane As New RadPane()
        RadPaneRight = pane
        pane.SkinID = "RadPane"
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPaneRight"

        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(BuildWhitespace(20))
        parser.AddParsedSubObject(BuildPanelPageTitle())
        parser.AddParsedSubObject(BuildWhitespace(20))
        parser.AddParsedSubObject(BuildPanelPageIcon())
        parser.AddParsedSubObject(BuildWhitespace(16))
        Return pane
    End Function

    Private Function BuildPanelPageTitle() As SolneZaUI.Panel
        Dim panel As New SolneZaUI.Panel()
        PanelPageTitle = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelPageTitle"
        panel.Visible = False

        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(TableStartHtml))
        LabelOriginalPageTitle = BuildLabel("LabelOriginalPageTitle", "Original Title:")
        parser.AddParsedSubObject(LabelOriginalPageTitle)
        parser.AddParsedSubObject(New LiteralControl(FieldValueHtml))
        LabelOriginalPageTitleDisplay = BuildLabel("LabelOriginalPageTitleDisplay", Nothing)
        parser.AddParsedSubObject(LabelOriginalPageTitleDisplay)
        parser.AddParsedSubObject(New LiteralControl(FieldNameTopHtml))
        LabelTranslatedTitle = BuildLabel("LabelTranslatedTitle", "Translated Title:")
        parser.AddParsedSubObject(LabelTranslatedTitle)
        parser.AddParsedSubObject(New LiteralControl(FieldValueHtml))
        TextBoxTranslatedTitle = BuildTextArea("TextBoxTranslatedTitle", 255)
        parser.AddParsedSubObject(TextBoxTranslatedTitle)
        parser.AddParsedSubObject(New LiteralControl(ButtonRowHtml))
        Dim autoTranslateButton As SolneZaUI.LinkButton = BuildAutoTranslateButton("LinkButtonAutoTranslatePageTitle", False)
        LinkButtonAutoTranslatePageTitle = autoTranslateButton
        AddHandler autoTranslateButton.DataBinding, AddressOf LinkButtonAutoTranslatePageTitle_DataBinding
        parser.AddParsedSubObject(autoTranslateButton)
        parser.AddParsedSubObject(New LiteralControl(TableEndHtml))
        Return panel
    End Function

    Public Sub LinkButtonAutoTranslatePageTitle_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
        Dim button As SolneZaUI.LinkButton = CType(sender, SolneZaUI.LinkButton)
        button.Visible = System.IO.File.Exists(Me.Server.MapPath("~/Default.aspx.vb"))
    End Sub

    Private Function BuildPanelPageIcon() As SolneZaUI.Panel
        Dim panel As New SolneZaUI.Panel()
        PanelPageIcon = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelPageIcon"
        panel.Visible = False

        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(TableStartHtml))
        LabelOriginalIconText = BuildLabel("LabelOriginalIconText", "Original Text:")
        parser.AddParsedSubObject(LabelOriginalIconText)
        parser.AddParsedSubObject(New LiteralControl(FieldValueHtml))
        LabelOriginalIconTextDisplay = BuildLabel("LabelOriginalIconTextDisplay", Nothing)
        parser.AddParsedSubObject(LabelOriginalIconTextDisplay)
        parser.AddParsedSubObject(New LiteralControl(FieldNameTopHtml))
        LabelTranslatedIconText = BuildLabel("LabelTranslatedIconText", "Translated Text:")
        parser.AddParsedSubObject(LabelTranslatedIconText)
        parser.AddParsedSubObject(New LiteralControl(FieldValueHtml))
        TextBoxTranslatedIconText = BuildTextArea("TextBoxTranslatedIconText", 255)
        parser.AddParsedSubObject(TextBoxTranslatedIconText)
        parser.AddParsedSubObject(New LiteralControl(FieldNameHtml))
        LabelOriginalIconDescription = BuildLabel("LabelOriginalIconDescription", "Original Description:")
        parser.AddParsedSubObject(LabelOriginalIconDescription)
        parser.AddParsedSubObject(New LiteralControl(FieldValueHtml))
        LabelOriginalIconDescriptionDisplay = BuildLabel("LabelOriginalIconDescriptionDisplay", Nothing)
        parser.AddParsedSubObject(LabelOriginalIconDescriptionDisplay)
        parser.AddParsedSubObject(New LiteralControl(FieldNameTopHtml))
        LabelTranslatedIconDescription = BuildLabel("LabelTranslatedIconDescription", "Translated Description:")
        parser.AddParsedSubObject(LabelTranslatedIconDescription)
        parser.AddParsedSubObject(New LiteralControl(FieldValueHtml))
        TextBoxTranslatedIconDescription = BuildTextArea("TextBoxTranslatedIconDescription", 255)
        parser.AddParsedSubObject(TextBoxTranslatedIconDescription)
        parser.AddParsedSubObject(New LiteralControl(ButtonRowHtml))
        Dim autoTranslateButton As SolneZaUI.LinkButton = BuildAutoTranslateButton("LinkButtonAutoTranslateIcon", False)
        LinkButtonAutoTranslateIcon = autoTranslateButton
        AddHandler autoTranslateButton.DataBinding, AddressOf LinkButtonAutoTranslateIcon_DataBinding
        parser.AddParsedSubObject(autoTranslateButton)
        parser.AddParsedSubObject(New LiteralControl(TableEndHtml))
        Return panel
    End Function

    Public Sub LinkButtonAutoTranslateIcon_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
        Dim button As SolneZaUI.LinkButton = CType(sender, SolneZaUI.LinkButton)
        button.Visible = System.IO.File.Exists(Me.Server.MapPath("~/Default.aspx.vb"))
    End Sub
#End Region

#Region "Categories tab"
    Private Function BuildPageViewCategories() As RadPageView
        Dim pageView As New RadPageView()
        PageViewCategories = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewCategories"

        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(BuildWhitespace(12))
        parser.AddParsedSubObject(BuildRadSplitter2())
        parser.AddParsedSubObject(BuildWhitespace(8))
        Return pageView
    End Function

    Private Function BuildRadSplitter2() As RadSplitter
        Dim splitter As New RadSplitter()
        RadSplitter2 = splitter
        splitter.SkinID = "RadSplitter"
        splitter.ApplyStyleSheetSkin(Me.Page)
        splitter.ID = "RadSplitter2"
        splitter.BorderSize = 0
        splitter.Orientation = System.Web.UI.WebControls.Orientation.Vertical
        splitter.VisibleDuringInit = False
        splitter.PanesBorderSize = 0

        Dim parser As IParserAccessor = splitter
        parser.AddParsedSubObject(BuildWhitespace(16))
        parser.AddParsedSubObject(BuildRadPane1())
        parser.AddParsedSubObject(BuildWhitespace(16))
        RadSplitBar2 = BuildSplitBar("RadSplitBar2")
        parser.AddParsedSubObject(RadSplitBar2)
        parser.AddParsedSubObject(BuildWhitespace(16))
        parser.AddParsedSubObject(BuildRadPane2())
        parser.AddParsedSubObject(BuildWhitespace(12))
        Return splitter
    End Function

    Private Function BuildRadPane1() As RadPane
        Dim pane As New RadPane()
        RadPane1 = pane
        pane.SkinID = "RadPane"
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPane1"
        pane.Width = New System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel)

        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(BuildWhitespace(20))
        TreeViewCategories = BuildTreeView("TreeViewCategories")
        parser.AddParsedSubObject(TreeViewCategories)
        parser.AddParsedSubObject(BuildWhitespace(16))
        Return pane
    End Function

    Private Function BuildRadPane2() As RadPane
        Dim pane As New RadPane()
        RadPane2 = pane
        pane.SkinID = "RadPane"
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPane2"

        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(BuildWhitespace(20))
        parser.AddParsedSubObject(BuildPanelCategory())
        parser.AddParsedSubObject(BuildWhitespace(16))
        Return pane
    End Function

    Private Function BuildPanelCategory() As SolneZaUI.Panel
        Dim panel As New SolneZaUI.Panel()
        PanelCategory = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelCategory"
        panel.Visible = False

        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(TableStartHtml))
        LabelOriginalCategory = BuildLabel("LabelOriginalCategory", "Original Category:")
        parser.AddParsedSubObject(LabelOriginalCategory)
        parser.AddParsedSubObject(New LiteralControl(FieldValueHtml))
        LabelOriginalCategoryDisplay = BuildLabel("LabelOriginalCategoryDisplay", Nothing)
        parser.AddParsedSubObject(LabelOriginalCategoryDisplay)
        parser.AddParsedSubObject(New LiteralControl(FieldNameTopHtml))
        LabelTranslatedCategory = BuildLabel("LabelTranslatedCategory", "Translated Category:")
        parser.AddParsedSubObject(LabelTranslatedCategory)
        parser.AddParsedSubObject(New LiteralControl(FieldValueHtml))
        TextBoxTranslatedCategory = BuildTextArea("TextBoxTranslatedCategory", 100)
        parser.AddParsedSubObject(TextBoxTranslatedCategory)
        parser.AddParsedSubObject(New LiteralControl(ButtonRowHtml))
        LinkButtonAutoTranslateCategory = BuildAutoTranslateButton("LinkButtonAutoTranslateCategory", True)
        parser.AddParsedSubObject(LinkButtonAutoTranslateCategory)
        parser.AddParsedSubObject(New LiteralControl(TableEndHtml))
        Return panel
    End Function
#End Region

#Region "Grid columns tab"
    Private Function BuildPageViewGridColumns() As RadPageView
        Dim pageView As New RadPageView()
        PageViewGridColumns = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewGridColumns"

        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(BuildWhitespace(12))
        parser.AddParsedSubObject(BuildRadSplitter3())
        parser.AddParsedSubObject(BuildWhitespace(8))
        Return pageView
    End Function

    Private Function BuildRadSplitter3() As RadSplitter
        Dim splitter As New RadSplitter()
        RadSplitter3 = splitter
        splitter.SkinID = "RadSplitter"
        splitter.ApplyStyleSheetSkin(Me.Page)
        splitter.ID = "RadSplitter3"
        splitter.BorderSize = 0
        splitter.Orientation = System.Web.UI.WebControls.Orientation.Vertical
        splitter.VisibleDuringInit = False
        splitter.PanesBorderSize = 0

        Dim parser As IParserAccessor = splitter
        parser.AddParsedSubObject(BuildWhitespace(16))
        parser.AddParsedSubObject(BuildRadPane3())
        parser.AddParsedSubObject(BuildWhitespace(16))
        RadSplitBar3 = BuildSplitBar("RadSplitBar3")
        parser.AddParsedSubObject(RadSplitBar3)
        parser.AddParsedSubObject(BuildWhitespace(16))
        parser.AddParsedSubObject(BuildRadPane4())
        parser.AddParsedSubObject(BuildWhitespace(12))
        Return splitter
    End Function

    Private Function BuildRadPane3() As RadPane
        Dim pane As New RadPane()
        RadPane3 = pane
        pane.SkinID = "RadPane"
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPane3"
        pane.Width = New System.Web.UI.WebControls.Unit(250, System.Web.UI.WebControls.UnitType.Pixel)

        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(BuildWhitespace(20))
        TreeViewGridColumns = BuildTreeView("TreeViewGridColumns")
        parser.AddParsedSubObject(TreeViewGridColumns)
        parser.AddParsedSubObject(BuildWhitespace(16))
        Return pane
    End Function

    Private Function BuildRadPane4() As RadPane
        Dim pane As New RadPane()
        RadPane4 = pane
        pane.SkinID = "RadPane"
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPane4"

        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(BuildWhitespace(20))
        parser.AddParsedSubObject(BuildPanelColumn())
        parser.AddParsedSubObject(BuildWhitespace(16))
        Return pane
    End Function

    Private Function BuildPanelColumn() As SolneZaUI.Panel
        Dim panel As New SolneZaUI.Panel()
        PanelColumn = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelColumn"
        panel.Visible = False

        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(TableStartHtml))
        LabelOriginalColumn = BuildLabel("LabelOriginalColumn", "Original Column Header:")
        parser.AddParsedSubObject(LabelOriginalColumn)
        parser.AddParsedSubObject(New LiteralControl(FieldValueHtml))
        LabelOriginalColumnDisplay = BuildLabel("LabelOriginalColumnDisplay", Nothing)
        parser.AddParsedSubObject(LabelOriginalColumnDisplay)
        parser.AddParsedSubObject(New LiteralControl(FieldNameTopHtml))
        LabelTranslatedColumn = BuildLabel("LabelTranslatedColumn", "Translated Column Header:")
        parser.AddParsedSubObject(LabelTranslatedColumn)
        parser.AddParsedSubObject(New LiteralControl(FieldValueHtml))
        TextBoxTranslatedColumn = BuildTextArea("TextBoxTranslatedColumn", 100)
        parser.AddParsedSubObject(TextBoxTranslatedColumn)
        parser.AddParsedSubObject(New LiteralControl(ButtonRowHtml))
        LinkButtonAutoTranslateColumn = BuildAutoTranslateButton("LinkButtonAutoTranslateColumn", True)
        parser.AddParsedSubObject(LinkButtonAutoTranslateColumn)
        parser.AddParsedSubObject(New LiteralControl(TableEndHtml))
        Return panel
    End Function
#End Region

End Class
End Namespace
