' Builds, in code, the control tree of a user control for translating the text of web forms. It
' has a header table with the selected language, a web-form drop-down and a hidden button,
' followed by a two-tab strip. Each tab's page view holds a vertical splitter with a tree view on
' the left and a repeater of translation rows on the right. FrameworkInitialize calls
' __BuildControlTree, which adds an AJAX manager proxy, a client script block and the container
' panel. Each __BuildControl method creates one control, sets its properties, stores it in its
' field and adds its children in markup order through IParserAccessor.AddParsedSubObject, with
' LiteralControls carrying the HTML between them. The repeaters build their header, item and
' footer through template delegates, and each row's controls fill themselves from the current data
' item in DataBinding handlers.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Concrete class for the .ascx path set in the constructor; behaviour and field declarations come
''' from TranslateWebForms1, and this class adds the control tree, the client script, the row
''' binding handlers and the wiring of row events to the inherited AutoTranslateItem and
''' LinkButtonLoad.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_translatewebforms_ascx
    Inherits Global.Web.Base.TranslateWebForms1

    Private Shared __initialized As Boolean

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Gives the control its app-relative virtual path, against which '~' URLs and relative
        ' paths used inside this control are resolved.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/TranslateWebForms.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Typed access to the request's profile; a profile of another type makes the cast throw
    ''' InvalidCastException, while a Nothing profile passes through as Nothing.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off wiring of Page_Load-style methods by name, so every handler this
    ''' control uses must be attached explicitly, as the AddHandler calls in the row builders do.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Typed access to the running application object; the cast throws if the application instance
    ''' is not the global_asax class.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    ''' <summary>
    ''' Target of the drop-down's AJAX setting: the whole multi-page, so changing the web form
    ''' refreshes both tabs' content in one partial update. The ControlID string must equal the ID
    ''' given to the multi-page in its builder, or the setting points at nothing.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Telerik.Web.UI.AjaxUpdatedControl
        Dim updatedControl As New Telerik.Web.UI.AjaxUpdatedControl()
        updatedControl.ControlID = "RadMultiPageWebFormDetails"
        Return updatedControl
    End Function

    ''' <summary>
    ''' Fills the drop-down setting's UpdatedControls with its single target, the multi-page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim updatedControl As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control5()
        __ctrl.Add(updatedControl)
    End Sub

    ''' <summary>
    ''' One AJAX setting: when the control named in AjaxControlID posts back, the manager turns the
    ''' postback into an AJAX request and re-renders only the controls in UpdatedControls. Controls
    ''' are matched by ID string, so renaming a control in its builder means changing these strings
    ''' too.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Telerik.Web.UI.AjaxSetting
        Dim setting As New Telerik.Web.UI.AjaxSetting()
        setting.AjaxControlID = "DropDownListWebForms"
        __BuildControl__control4(setting.UpdatedControls)
        Return setting
    End Function

    ''' <summary>
    ''' First target for the Controls tree view: the tree view itself, so its expanded or selected
    ''' state is redrawn after its own postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Telerik.Web.UI.AjaxUpdatedControl
        Dim updatedControl As New Telerik.Web.UI.AjaxUpdatedControl()
        updatedControl.ControlID = "TreeViewControls"
        Return updatedControl
    End Function

    ''' <summary>
    ''' Second target for the Controls tree view: the repeater of translation rows on the same tab.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Telerik.Web.UI.AjaxUpdatedControl
        Dim updatedControl As New Telerik.Web.UI.AjaxUpdatedControl()
        updatedControl.ControlID = "RepeaterAttributes"
        Return updatedControl
    End Function

    ''' <summary>
    ''' Example: a node click in TreeViewControls refreshes TreeViewControls and RepeaterAttributes
    ''' and leaves the Other tab's tree and repeater untouched.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim treeViewControl As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control8()
        __ctrl.Add(treeViewControl)
        Dim repeaterControl As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control9()
        __ctrl.Add(repeaterControl)
    End Sub

    ''' <summary>
    ''' Setting for the Controls tab: TreeViewControls initiates, and its targets are added by
    ''' __BuildControl__control7.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Telerik.Web.UI.AjaxSetting
        Dim setting As New Telerik.Web.UI.AjaxSetting()
        setting.AjaxControlID = "TreeViewControls"
        __BuildControl__control7(setting.UpdatedControls)
        Return setting
    End Function

    ''' <summary>
    ''' First target for the Other tree view: the tree view itself.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Telerik.Web.UI.AjaxUpdatedControl
        Dim updatedControl As New Telerik.Web.UI.AjaxUpdatedControl()
        updatedControl.ControlID = "TreeViewOther"
        Return updatedControl
    End Function

    ''' <summary>
    ''' Second target for the Other tree view: RepeaterOther, the repeater on the same tab.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Telerik.Web.UI.AjaxUpdatedControl
        Dim updatedControl As New Telerik.Web.UI.AjaxUpdatedControl()
        updatedControl.ControlID = "RepeaterOther"
        Return updatedControl
    End Function

    ''' <summary>
    ''' Mirrors __BuildControl__control7 for the Other tab: a postback from TreeViewOther redraws
    ''' TreeViewOther and RepeaterOther only.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        Dim treeViewControl As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control12()
        __ctrl.Add(treeViewControl)
        Dim repeaterControl As Telerik.Web.UI.AjaxUpdatedControl = __BuildControl__control13()
        __ctrl.Add(repeaterControl)
    End Sub

    ''' <summary>
    ''' Setting for the Other tab, initiated by TreeViewOther.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Telerik.Web.UI.AjaxSetting
        Dim setting As New Telerik.Web.UI.AjaxSetting()
        setting.AjaxControlID = "TreeViewOther"
        __BuildControl__control11(setting.UpdatedControls)
        Return setting
    End Function

    ''' <summary>
    ''' Adds the three settings: drop-down to multi-page, and each tree view to itself plus its own
    ''' tab's repeater.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Telerik.Web.UI.AjaxSettingsCollection)
        Dim webFormsSetting As Telerik.Web.UI.AjaxSetting = __BuildControl__control3()
        __ctrl.Add(webFormsSetting)
        Dim controlsSetting As Telerik.Web.UI.AjaxSetting = __BuildControl__control6()
        __ctrl.Add(controlsSetting)
        Dim otherSetting As Telerik.Web.UI.AjaxSetting = __BuildControl__control10()
        __ctrl.Add(otherSetting)
    End Sub

    ''' <summary>
    ''' A RadAjaxManagerProxy carries AJAX settings for controls inside a user control and works
    ''' through the RadAjaxManager on the hosting page, so this control depends on the page having
    ''' one.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManagerProxy
        Dim proxy As New Telerik.Web.UI.RadAjaxManagerProxy()
        RadAjaxManager1 = proxy
        proxy.ID = "RadAjaxManager1"
        ' Settings are added before the proxy is returned and placed in the tree, so they are in
        ' place when the proxy first initializes.
        __BuildControl__control2(proxy.AjaxSettings)
        Return proxy
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LiteralControl
        Return New LiteralControl(vbCrLf)
    End Function

    ''' <summary>
    ''' The block's content comes from a render delegate instead of child controls, so the client
    ''' IDs written into the script are read at render time, after the control sits in its final
    ''' naming containers.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptBlock1() As Telerik.Web.UI.RadScriptBlock
        Dim scriptBlock As New Telerik.Web.UI.RadScriptBlock()
        RadScriptBlock1 = scriptBlock
        scriptBlock.ID = "RadScriptBlock1"
        ' Replaces the block's normal child rendering with __RenderRadScriptBlock1.
        scriptBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadScriptBlock1))
        Return scriptBlock
    End Function

    ''' <summary>
    ''' Writes the client script around this instance's ClientID. Example: with ClientID "Main_Tw1"
    ''' it defines Main_TwOnClientTabSelected-style names Main_Tw1OnClientTabSelected and
    ''' Main_Tw1Resize, so two instances of the control on one page get separate functions.
    ''' </summary>
    Private Sub __RenderRadScriptBlock1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "   function ")
        ' Prefix for the tab-selected function; its body asks the client LayoutManager to resize
        ' the headers.
        __w.Write(Me.ClientID)
        __w.Write("OnClientTabSelected(sender, args){" & vbCrLf & "     SolneZa.LayoutManager.resizeHeaders();" & vbCrLf & "   }" & vbCrLf & "   function ")
        ' Prefix for the resize function, which picks which splitter to resize from the current
        ' tab.
        __w.Write(Me.ClientID)
        __w.Write("Resize(){" & vbCrLf & "        var multiPage =  $find(""")
        ' $find needs the multi-page's client-side ID, so the server-side ClientID is written here
        ' rather than the plain ID.
        __w.Write(RadMultiPageWebFormDetails.ClientID)
        ' Selected index 0 is the Controls page view, added first to the multi-page, so
        ' RadSplitter1 is resized; any other index, in practice the Other page view, resizes
        ' RadSplitter2.
        __w.Write(""");" & vbCrLf & "        if(multiPage.get_selectedIndex()==0)" & vbCrLf & "            SolneZa.LayoutManager.resizeSplitter('")
        __w.Write(RadSplitter1.ClientID)
        __w.Write("');" & vbCrLf & "        else" & vbCrLf & "            SolneZa.LayoutManager.resizeSplitter('")
        __w.Write(RadSplitter2.ClientID)
        ' webFormsPageInit shows a loading cover over the body and registers this instance's
        ' Resize function with the LayoutManager for header resizes.
        __w.Write("');" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function webFormsPageInit() {" & vbCrLf & "        SolneZa.LayoutManager.showPageLoadingCover(""body"");" & vbCrLf & "        SolneZa.LayoutManager.addHeaderResizeScript(")
        __w.Write(Me.ClientID)
        ' webFormsPageInit runs at once only when window.FullScreenMode is truthy at the moment
        ' the script is parsed; otherwise nothing here calls it.
        __w.Write("Resize);" & vbCrLf & "    }" & vbCrLf & "    if(window.FullScreenMode){" & vbCrLf & "        webFormsPageInit();" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LiteralControl
        Return New LiteralControl(vbCrLf)
    End Function

    ''' <summary>
    ''' Opens the outer div and the header table with a spacer row; the table is closed by
    ''' __BuildControl__control21 and the div by __BuildControl__control24, so the div wraps the
    ''' header table, the tab strip and the toolbar but not the multi-page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Return New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">")
    End Function

    ''' <summary>
    ''' Static caption: its text is set anew each time the tree is built, so view state is turned
    ''' off for it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSelectedLanguage() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelSelectedLanguage = label
        label.SkinID = "Label"
        ' ApplyStyleSheetSkin reads SkinID, so SkinID must be set first; properties assigned after
        ' this call override any values the skin sets.
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSelectedLanguage"
        label.EnableViewState = False
        label.Text = "Language:"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                <td class=""FieldValue"">")
    End Function

    ''' <summary>
    ''' Unlike the static captions, this label keeps view state, so text assigned to it at runtime
    ''' survives postbacks without being set again.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelSelectedLanguageDisplay() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelSelectedLanguageDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSelectedLanguageDisplay"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">")
    End Function

    ''' <summary>
    ''' Static caption for the web-form row, with view state off for the same reason as the language
    ''' caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelWebForms() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelWebForms = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelWebForms"
        label.EnableViewState = False
        label.Text = "Web Form:"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                <td class=""FieldValue"">")
    End Function

    ''' <summary>
    ''' Items bound to this list show their Name and carry their Url as the value. AutoPostBack
    ''' posts back on each change of selection, and the AJAX setting for DropDownListWebForms turns
    ''' that into a partial update of the multi-page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListWebForms() As SolneZa.SDK.Web.UI.DropDownList
        Dim dropDownList As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListWebForms = dropDownList
        dropDownList.SkinID = "DropDownList"
        dropDownList.ApplyStyleSheetSkin(Me.Page)
        dropDownList.ID = "DropDownListWebForms"
        dropDownList.DataValueField = "Url"
        dropDownList.DataTextField = "Name"
        dropDownList.AutoPostBack = True
        Return dropDownList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LiteralControl
        Return New LiteralControl("&nbsp;")
    End Function

    ''' <summary>
    ''' Built hidden: while Visible stays False the button is not rendered, so code elsewhere has to
    ''' make it visible.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonAutoTranslate() As SolneZa.SDK.Web.UI.Button
        Dim button As New SolneZa.SDK.Web.UI.Button()
        ButtonAutoTranslate = button
        button.SkinID = "Button"
        button.ApplyStyleSheetSkin(Me.Page)
        button.Text = "Auto Translate"
        button.ID = "ButtonAutoTranslate"
        button.Visible = False
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As LiteralControl
        ' Closes the header table with a closing spacer row; the tab strip follows inside the
        ' still-open div.
        Return New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        ")
    End Function

    ''' <summary>
    ''' The tab's ID is assigned as an attribute through IAttributeAccessor. PageViewID binds the
    ''' tab to the page view with the same ID, so renaming either side breaks the link.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTabControls() As Telerik.Web.UI.RadTab
        Dim tab As New Telerik.Web.UI.RadTab()
        TabControls = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        CType(tab, IAttributeAccessor).SetAttribute("ID", "TabControls")
        tab.Text = "Controls"
        tab.PageViewID = "PageViewWebFormControls"
        ' The first tab starts selected, in step with SelectedIndex 0 on the tab strip and on the
        ' multi-page.
        tab.Selected = True
        Return tab
    End Function

    ''' <summary>
    ''' Second tab, bound to the Other page view and not selected at first.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTabOther() As Telerik.Web.UI.RadTab
        Dim tab As New Telerik.Web.UI.RadTab()
        TabOther = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        CType(tab, IAttributeAccessor).SetAttribute("ID", "TabOther")
        tab.Text = "Other"
        tab.PageViewID = "PageViewWebFormOther"
        tab.Selected = False
        Return tab
    End Function

    ''' <summary>
    ''' Adds the tabs in display order; their positions 0 and 1 match the page views' positions in
    ''' the multi-page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As Telerik.Web.UI.RadTabCollection)
        Dim controlsTab As Telerik.Web.UI.RadTab = __BuildControlTabControls()
        __ctrl.Add(controlsTab)
        Dim otherTab As Telerik.Web.UI.RadTab = __BuildControlTabOther()
        __ctrl.Add(otherTab)
    End Sub

    ''' <summary>
    ''' MultiPageID connects the strip to the multi-page by ID, so selecting a tab shows its page
    ''' view.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripLanguageDetails() As Telerik.Web.UI.RadTabStrip
        Dim tabStrip As New Telerik.Web.UI.RadTabStrip()
        RadTabStripLanguageDetails = tabStrip
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripLanguageDetails"
        tabStrip.MultiPageID = "RadMultiPageWebFormDetails"
        tabStrip.SelectedIndex = 0
        ' Tabs are added after MultiPageID and SelectedIndex are set, before the strip goes into
        ' the panel.
        __BuildControl__control22(tabStrip.Tabs)
        Return tabStrip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As LiteralControl
        Return New LiteralControl(vbCrLf & "        ")
    End Function

    ''' <summary>
    ''' The toolbar user control is created with New rather than loaded from its .ascx, so
    ''' InitializeAsUserControl(Page) is needed to run its own initialization against this page
    ''' before it is added.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = toolBar
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.ID = "TabToolBar1"
        Return toolBar
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As LiteralControl
        ' Closes the outer div opened in the header literal; the multi-page comes after it, inside
        ' the panel.
        Return New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As LiteralControl
        Return New LiteralControl(vbCrLf & "        ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    ")
    End Function

    ''' <summary>
    ''' Built with no nodes; the tree view is filled by code outside this builder, and its postbacks
    ''' are the AJAX initiators for the Controls tab.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTreeViewControls() As Telerik.Web.UI.RadTreeView
        Dim treeView As New Telerik.Web.UI.RadTreeView()
        TreeViewControls = treeView
        treeView.SkinID = "RadTreeView"
        treeView.ApplyStyleSheetSkin(Me.Page)
        treeView.ID = "TreeViewControls"
        Return treeView
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    ''' <summary>
    ''' Left pane with a fixed width of 250 pixels holding the Controls tree view, between two
    ''' whitespace literals.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadPaneLeft() As Telerik.Web.UI.RadPane
        Dim pane As New Telerik.Web.UI.RadPane()
        RadPaneLeft = pane
        pane.SkinID = "RadPane"
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPaneLeft"
        pane.Width = New Unit(250.0R, UnitType.Pixel)
        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(__BuildControl__control28())
        parser.AddParsedSubObject(__BuildControlTreeViewControls())
        parser.AddParsedSubObject(__BuildControl__control29())
        Return pane
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    ''' <summary>
    ''' Backward collapse mode makes the bar collapse the pane before it, the left tree pane,
    ''' leaving the repeater pane.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadSplitBar1() As Telerik.Web.UI.RadSplitBar
        Dim splitBar As New Telerik.Web.UI.RadSplitBar()
        RadSplitBar1 = splitBar
        splitBar.ApplyStyleSheetSkin(Me.Page)
        splitBar.ID = "RadSplitBar1"
        splitBar.CollapseMode = Telerik.Web.UI.SplitBarCollapseMode.Backward
        Return splitBar
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' The repeater's header opens the table and its spacer row, the item template adds rows to it,
    ''' and the footer closes it, so the table's HTML is split over three templates. Example: three
    ''' bound items render header, three sets of item rows, then footer, all in one table.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                <table class=""Table"" border=""0"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                            ")
        ' TemplateControl = Me ties controls created from templates to this user control, so
        ' relative paths inside them resolve against it.
        literal.TemplateControl = Me
        Return literal
    End Function

    ''' <summary>
    ''' Header template builder: the repeater calls it with the header item as __ctrl, once per data
    ''' binding.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal __ctrl As Control)
        Dim literal As LiteralControl = __BuildControl__control34()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    ''' <summary>
    ''' Opens the first row of an item: the caption cell for the original text.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">")
        literal.TemplateControl = Me
        Return literal
    End Function

    ''' <summary>
    ''' Every item gets a label with the same ID; each RepeaterItem is a naming container, so their
    ''' UniqueIDs and ClientIDs still differ row by row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelOriginalName"
        AddHandler label.DataBinding, AddressOf __DataBinding__control37
        Return label
    End Function

    ''' <summary>
    ''' Caption for the original text. Example: a data item whose Name is "Title" gives "Original
    ''' Title:"; a Nothing Name concatenates as empty, giving "Original :". DataBinder.Eval reads
    ''' DataItem.Name by reflection at bind time and throws if the data item has no such property.
    ''' </summary>
    Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As EventArgs)
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        ' The cast requires this label to live directly in a RepeaterItem; used outside a repeater
        ' item template it would throw InvalidCastException.
        Dim container As RepeaterItem = CType(label.BindingContainer, RepeaterItem)
        ' Convert.ToString of a string returns it unchanged, so the culture argument has no effect
        ' here.
        label.Text = Convert.ToString("Original " & CStr(DataBinder.Eval(container, "DataItem.Name")) & ":", CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As LiteralControl
        ' Closes the caption cell and opens the value cell for the original text.
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                                    <td class=""FieldValue"">")
        literal.TemplateControl = Me
        Return literal
    End Function

    ''' <summary>
    ''' Read-only display of the untranslated value for this row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelOriginalValue"
        AddHandler label.DataBinding, AddressOf __DataBinding__control39
        Return label
    End Function

    ''' <summary>
    ''' The value is formatted with the request's current culture, so a numeric or date value prints
    ''' in that culture; Nothing and DBNull become an empty string.
    ''' </summary>
    Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As EventArgs)
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Dim container As RepeaterItem = CType(label.BindingContainer, RepeaterItem)
        label.Text = Convert.ToString(DataBinder.Eval(container, "DataItem.OriginalValue"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As LiteralControl
        ' Starts the editable row; the caption cell carries an extra Top class.
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName Top"">")
        literal.TemplateControl = Me
        Return literal
    End Function

    ''' <summary>
    ''' Caption for the translated value, bound from the same Name as the original caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelName"
        AddHandler label.DataBinding, AddressOf __DataBinding__control41
        Return label
    End Function

    ''' <summary>
    ''' Example: Name "Title" gives "Translated Title:", so the two captions of a row always share
    ''' the same name.
    ''' </summary>
    Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As EventArgs)
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Dim container As RepeaterItem = CType(label.BindingContainer, RepeaterItem)
        label.Text = Convert.ToString("Translated " & CStr(DataBinder.Eval(container, "DataItem.Name")) & ":", CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                                    <td class=""FieldValue"">")
        literal.TemplateControl = Me
        Return literal
    End Function

    ''' <summary>
    ''' Multi-line mode renders a textarea, and the text the user types is posted back under this
    ''' row's own UniqueID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        textBox.TemplateControl = Me
        textBox.SkinID = "TextAreaWrap"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxValue"
        textBox.TextMode = TextBoxMode.MultiLine
        AddHandler textBox.DataBinding, AddressOf __DataBinding__control43
        Return textBox
    End Function

    ''' <summary>
    ''' The text is set only when the repeater data-binds; on a postback without rebinding, the box
    ''' keeps the posted text instead of this value.
    ''' </summary>
    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As EventArgs)
        Dim textBox As SolneZa.SDK.Web.UI.TextBox = CType(sender, SolneZa.SDK.Web.UI.TextBox)
        Dim container As RepeaterItem = CType(textBox.BindingContainer, RepeaterItem)
        textBox.Text = Convert.ToString(DataBinder.Eval(container, "DataItem.Value"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Carries the row's Key through the round trip next to the edited value, so code handling a
    ''' postback can read both from the same RepeaterItem.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As SolneZa.SDK.Web.UI.HiddenField
        Dim hiddenField As New SolneZa.SDK.Web.UI.HiddenField()
        hiddenField.TemplateControl = Me
        hiddenField.ID = "HiddenFieldKey"
        AddHandler hiddenField.DataBinding, AddressOf __DataBinding__control44
        Return hiddenField
    End Function

    ''' <summary>
    ''' The Key is written with Convert.ToString in the current culture; Nothing or DBNull gives an
    ''' empty value.
    ''' </summary>
    Public Sub __DataBinding__control44(ByVal sender As Object, ByVal e As EventArgs)
        Dim hiddenField As SolneZa.SDK.Web.UI.HiddenField = CType(sender, SolneZa.SDK.Web.UI.HiddenField)
        Dim container As RepeaterItem = CType(hiddenField.BindingContainer, RepeaterItem)
        hiddenField.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.Key"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As LiteralControl
        ' Closes the value row and opens a row with an empty caption cell for the per-row link.
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName""></td>" & vbCrLf & "                                    <td class=""FieldValue"">")
        literal.TemplateControl = Me
        Return literal
    End Function

    ''' <summary>
    ''' Per-row link for the Controls tab. Clicking raises Click, handled by AutoTranslateItem, and
    ''' also bubbles a Command with name "Translate" and argument "Controls" up to the repeater's
    ''' ItemCommand.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New SolneZa.SDK.Web.UI.LinkButton()
        linkButton.TemplateControl = Me
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.ID = "LinkButtonAutoTranslate"
        linkButton.Text = "[ Auto Translate ]"
        linkButton.ToolTip = "Translate automatically using the Google translation service"
        linkButton.CommandName = "Translate"
        linkButton.CommandArgument = "Controls"
        AddHandler linkButton.DataBinding, AddressOf __DataBinding__control46
        ' Removing each handler before adding it leaves exactly one subscription; on this newly
        ' created link the removal finds nothing.
        RemoveHandler linkButton.Click, AddressOf Me.AutoTranslateItem
        AddHandler linkButton.Click, AddressOf Me.AutoTranslateItem
        RemoveHandler linkButton.Load, AddressOf Me.LinkButtonLoad
        AddHandler linkButton.Load, AddressOf Me.LinkButtonLoad
        Return linkButton
    End Function

    ''' <summary>
    ''' Visibility is decided at each data binding, once per row: the link shows only if the file
    ''' ~/Default.aspx.vb, mapped to a physical path by Server.MapPath, exists on disk. Example:
    ''' binding 20 rows runs 20 File.Exists checks, all with the same result.
    ''' </summary>
    Public Sub __DataBinding__control46(ByVal sender As Object, ByVal e As EventArgs)
        Dim linkButton As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        Dim container As RepeaterItem = CType(linkButton.BindingContainer, RepeaterItem)
        linkButton.Visible = System.IO.File.Exists(Me.Server.MapPath("~/Default.aspx.vb"))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                                </tr>                                " & vbCrLf & "                            ")
        literal.TemplateControl = Me
        Return literal
    End Function

    ''' <summary>
    ''' Item template builder: the repeater calls it once per data item with a new RepeaterItem, so
    ''' every row gets fresh controls, and the order of these calls is the render order of each
    ''' row's cells.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(__BuildControl__control36())
        parser.AddParsedSubObject(__BuildControl__control37())
        parser.AddParsedSubObject(__BuildControl__control38())
        parser.AddParsedSubObject(__BuildControl__control39())
        parser.AddParsedSubObject(__BuildControl__control40())
        parser.AddParsedSubObject(__BuildControl__control41())
        parser.AddParsedSubObject(__BuildControl__control42())
        parser.AddParsedSubObject(__BuildControl__control43())
        parser.AddParsedSubObject(__BuildControl__control44())
        parser.AddParsedSubObject(__BuildControl__control45())
        parser.AddParsedSubObject(__BuildControl__control46())
        parser.AddParsedSubObject(__BuildControl__control47())
    End Sub

    ''' <summary>
    ''' Closes the table opened by the header template with a final spacer row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            ")
        literal.TemplateControl = Me
        Return literal
    End Function

    ''' <summary>
    ''' Footer template builder; it adds only the closing literal.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control48(ByVal __ctrl As Control)
        Dim literal As LiteralControl = __BuildControl__control49()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    ''' <summary>
    ''' Each CompiledTemplateBuilder wraps a builder method as an ITemplate, and the repeater calls
    ''' the method when it instantiates that part. No data source is set here, so the repeater
    ''' renders nothing until it is bound.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRepeaterAttributes() As Repeater
        Dim repeater As New Repeater()
        RepeaterAttributes = repeater
        repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control33))
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control35))
        repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control48))
        repeater.ID = "RepeaterAttributes"
        Return repeater
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    ''' <summary>
    ''' Right pane for the translation rows; unlike the 250-pixel left pane it has no width set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadPaneRight() As Telerik.Web.UI.RadPane
        Dim pane As New Telerik.Web.UI.RadPane()
        RadPaneRight = pane
        pane.SkinID = "RadPane"
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPaneRight"
        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(__BuildControl__control32())
        parser.AddParsedSubObject(__BuildControlRepeaterAttributes())
        parser.AddParsedSubObject(__BuildControl__control50())
        Return pane
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    ''' <summary>
    ''' Vertical orientation places the panes side by side. VisibleDuringInit False keeps the
    ''' splitter hidden while its client side initializes, and the zero border sizes leave its edges
    ''' to the page layout.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadSplitter1() As Telerik.Web.UI.RadSplitter
        Dim splitter As New Telerik.Web.UI.RadSplitter()
        RadSplitter1 = splitter
        splitter.SkinID = "RadSplitter"
        splitter.ApplyStyleSheetSkin(Me.Page)
        splitter.ID = "RadSplitter1"
        splitter.BorderSize = 0
        splitter.Orientation = Orientation.Vertical
        splitter.VisibleDuringInit = False
        splitter.PanesBorderSize = 0
        ' Children are added in visual order: left pane, split bar, right pane; the split bar acts
        ' on the panes around it, so this order matters.
        Dim parser As IParserAccessor = splitter
        parser.AddParsedSubObject(__BuildControl__control27())
        parser.AddParsedSubObject(__BuildControlRadPaneLeft())
        parser.AddParsedSubObject(__BuildControl__control30())
        parser.AddParsedSubObject(__BuildControlRadSplitBar1())
        parser.AddParsedSubObject(__BuildControl__control31())
        parser.AddParsedSubObject(__BuildControlRadPaneRight())
        parser.AddParsedSubObject(__BuildControl__control51())
        Return splitter
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As LiteralControl
        Return New LiteralControl(vbCrLf & "        ")
    End Function

    ''' <summary>
    ''' Page view for the Controls tab. As the first page view in the multi-page it has index 0,
    ''' which the client Resize function relies on when it picks RadSplitter1.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewWebFormControls() As Telerik.Web.UI.RadPageView
        Dim pageView As New Telerik.Web.UI.RadPageView()
        PageViewWebFormControls = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewWebFormControls"
        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(__BuildControl__control26())
        parser.AddParsedSubObject(__BuildControlRadSplitter1())
        parser.AddParsedSubObject(__BuildControl__control52())
        Return pageView
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As LiteralControl
        Return New LiteralControl(vbCrLf & "        ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    ")
    End Function

    ''' <summary>
    ''' Tree view for the Other tab, built empty like TreeViewControls; it is the AJAX initiator for
    ''' RadPane1 and RadPane2's repeater.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTreeViewOther() As Telerik.Web.UI.RadTreeView
        Dim treeView As New Telerik.Web.UI.RadTreeView()
        TreeViewOther = treeView
        treeView.SkinID = "RadTreeView"
        treeView.ApplyStyleSheetSkin(Me.Page)
        treeView.ID = "TreeViewOther"
        Return treeView
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    ''' <summary>
    ''' Left pane of the Other tab, also fixed at 250 pixels wide.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadPane1() As Telerik.Web.UI.RadPane
        Dim pane As New Telerik.Web.UI.RadPane()
        RadPane1 = pane
        pane.SkinID = "RadPane"
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPane1"
        pane.Width = New Unit(250.0R, UnitType.Pixel)
        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(__BuildControl__control56())
        parser.AddParsedSubObject(__BuildControlTreeViewOther())
        parser.AddParsedSubObject(__BuildControl__control57())
        Return pane
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    ''' <summary>
    ''' Second split bar, collapsing the Other tab's left pane just as RadSplitBar1 does on the
    ''' Controls tab.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadSplitBar2() As Telerik.Web.UI.RadSplitBar
        Dim splitBar As New Telerik.Web.UI.RadSplitBar()
        RadSplitBar2 = splitBar
        splitBar.ApplyStyleSheetSkin(Me.Page)
        splitBar.ID = "RadSplitBar2"
        splitBar.CollapseMode = Telerik.Web.UI.SplitBarCollapseMode.Backward
        Return splitBar
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' Header of the Other tab's repeater; it opens a table that only the footer from
    ''' __BuildControl__control77 closes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                <table class=""Table"" border=""0"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                            ")
        literal.TemplateControl = Me
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control61(ByVal __ctrl As Control)
        Dim literal As LiteralControl = __BuildControl__control62()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">")
        literal.TemplateControl = Me
        Return literal
    End Function

    ''' <summary>
    ''' Same ID as the Controls tab's caption label; the RepeaterItem naming container keeps each
    ''' instance distinct.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelOriginalName"
        AddHandler label.DataBinding, AddressOf __DataBinding__control65
        Return label
    End Function

    ''' <summary>
    ''' Same binding as the Controls tab: Name "Title" gives "Original Title:".
    ''' </summary>
    Public Sub __DataBinding__control65(ByVal sender As Object, ByVal e As EventArgs)
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Dim container As RepeaterItem = CType(label.BindingContainer, RepeaterItem)
        label.Text = Convert.ToString("Original " & CStr(DataBinder.Eval(container, "DataItem.Name")) & ":", CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                                    <td class=""FieldValue"">")
        literal.TemplateControl = Me
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelOriginalValue"
        AddHandler label.DataBinding, AddressOf __DataBinding__control67
        Return label
    End Function

    ''' <summary>
    ''' Original value of the Other tab's row, culture-formatted, with Nothing or DBNull shown as
    ''' empty.
    ''' </summary>
    Public Sub __DataBinding__control67(ByVal sender As Object, ByVal e As EventArgs)
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Dim container As RepeaterItem = CType(label.BindingContainer, RepeaterItem)
        label.Text = Convert.ToString(DataBinder.Eval(container, "DataItem.OriginalValue"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName Top"">")
        literal.TemplateControl = Me
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelName"
        AddHandler label.DataBinding, AddressOf __DataBinding__control69
        Return label
    End Function

    ''' <summary>
    ''' Translated caption for the Other tab, built from the same Name.
    ''' </summary>
    Public Sub __DataBinding__control69(ByVal sender As Object, ByVal e As EventArgs)
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Dim container As RepeaterItem = CType(label.BindingContainer, RepeaterItem)
        label.Text = Convert.ToString("Translated " & CStr(DataBinder.Eval(container, "DataItem.Name")) & ":", CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                                    <td class=""FieldValue"">")
        literal.TemplateControl = Me
        Return literal
    End Function

    ''' <summary>
    ''' Editable translation for the Other tab's rows, posted back from a textarea.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        textBox.TemplateControl = Me
        textBox.SkinID = "TextAreaWrap"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxValue"
        textBox.TextMode = TextBoxMode.MultiLine
        AddHandler textBox.DataBinding, AddressOf __DataBinding__control71
        Return textBox
    End Function

    Public Sub __DataBinding__control71(ByVal sender As Object, ByVal e As EventArgs)
        Dim textBox As SolneZa.SDK.Web.UI.TextBox = CType(sender, SolneZa.SDK.Web.UI.TextBox)
        Dim container As RepeaterItem = CType(textBox.BindingContainer, RepeaterItem)
        textBox.Text = Convert.ToString(DataBinder.Eval(container, "DataItem.Value"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As SolneZa.SDK.Web.UI.HiddenField
        Dim hiddenField As New SolneZa.SDK.Web.UI.HiddenField()
        hiddenField.TemplateControl = Me
        hiddenField.ID = "HiddenFieldKey"
        AddHandler hiddenField.DataBinding, AddressOf __DataBinding__control72
        Return hiddenField
    End Function

    ''' <summary>
    ''' Key of the Other tab's row, kept in a hidden field beside the edited value.
    ''' </summary>
    Public Sub __DataBinding__control72(ByVal sender As Object, ByVal e As EventArgs)
        Dim hiddenField As SolneZa.SDK.Web.UI.HiddenField = CType(sender, SolneZa.SDK.Web.UI.HiddenField)
        Dim container As RepeaterItem = CType(hiddenField.BindingContainer, RepeaterItem)
        hiddenField.Value = Convert.ToString(DataBinder.Eval(container, "DataItem.Key"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName""></td>" & vbCrLf & "                                    <td class=""FieldValue"">")
        literal.TemplateControl = Me
        Return literal
    End Function

    ''' <summary>
    ''' Same per-row link as the Controls tab except that CommandArgument is "Other", so the Command
    ''' bubbled to RepeaterOther's ItemCommand carries "Other".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New SolneZa.SDK.Web.UI.LinkButton()
        linkButton.TemplateControl = Me
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.ID = "LinkButtonAutoTranslate"
        linkButton.Text = "[ Auto Translate ]"
        linkButton.ToolTip = "Translate automatically using the Google translation service."
        linkButton.CommandName = "Translate"
        linkButton.CommandArgument = "Other"
        AddHandler linkButton.DataBinding, AddressOf __DataBinding__control74
        ' Same single-subscription pattern as the Controls tab's link: one Click handler and one
        ' Load handler.
        RemoveHandler linkButton.Click, AddressOf Me.AutoTranslateItem
        AddHandler linkButton.Click, AddressOf Me.AutoTranslateItem
        RemoveHandler linkButton.Load, AddressOf Me.LinkButtonLoad
        AddHandler linkButton.Load, AddressOf Me.LinkButtonLoad
        Return linkButton
    End Function

    ''' <summary>
    ''' Same file-existence test as the Controls tab's link, run once per bound row.
    ''' </summary>
    Public Sub __DataBinding__control74(ByVal sender As Object, ByVal e As EventArgs)
        Dim linkButton As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        Dim container As RepeaterItem = CType(linkButton.BindingContainer, RepeaterItem)
        linkButton.Visible = System.IO.File.Exists(Me.Server.MapPath("~/Default.aspx.vb"))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            ")
        literal.TemplateControl = Me
        Return literal
    End Function

    ''' <summary>
    ''' Item template of RepeaterOther, building the same rows and cells as the Controls tab's item
    ''' template.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control63(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(__BuildControl__control64())
        parser.AddParsedSubObject(__BuildControl__control65())
        parser.AddParsedSubObject(__BuildControl__control66())
        parser.AddParsedSubObject(__BuildControl__control67())
        parser.AddParsedSubObject(__BuildControl__control68())
        parser.AddParsedSubObject(__BuildControl__control69())
        parser.AddParsedSubObject(__BuildControl__control70())
        parser.AddParsedSubObject(__BuildControl__control71())
        parser.AddParsedSubObject(__BuildControl__control72())
        parser.AddParsedSubObject(__BuildControl__control73())
        parser.AddParsedSubObject(__BuildControl__control74())
        parser.AddParsedSubObject(__BuildControl__control75())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control77() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            ")
        literal.TemplateControl = Me
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control76(ByVal __ctrl As Control)
        Dim literal As LiteralControl = __BuildControl__control77()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    ''' <summary>
    ''' Repeater for the Other tab; its ID is the AJAX target of TreeViewOther, so the two strings
    ''' must stay equal.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRepeaterOther() As Repeater
        Dim repeater As New Repeater()
        RepeaterOther = repeater
        repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control61))
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control63))
        repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control76))
        repeater.ID = "RepeaterOther"
        Return repeater
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    ''' <summary>
    ''' Right pane of the Other tab, holding RepeaterOther and no width setting.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadPane2() As Telerik.Web.UI.RadPane
        Dim pane As New Telerik.Web.UI.RadPane()
        RadPane2 = pane
        pane.SkinID = "RadPane"
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPane2"
        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(__BuildControl__control60())
        parser.AddParsedSubObject(__BuildControlRepeaterOther())
        parser.AddParsedSubObject(__BuildControl__control78())
        Return pane
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    ''' <summary>
    ''' Splitter for the Other tab, configured like RadSplitter1; the client Resize function resizes
    ''' it whenever the selected page view is not index 0.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadSplitter2() As Telerik.Web.UI.RadSplitter
        Dim splitter As New Telerik.Web.UI.RadSplitter()
        RadSplitter2 = splitter
        splitter.SkinID = "RadSplitter"
        splitter.ApplyStyleSheetSkin(Me.Page)
        splitter.ID = "RadSplitter2"
        splitter.BorderSize = 0
        splitter.Orientation = Orientation.Vertical
        splitter.VisibleDuringInit = False
        splitter.PanesBorderSize = 0
        Dim parser As IParserAccessor = splitter
        parser.AddParsedSubObject(__BuildControl__control55())
        parser.AddParsedSubObject(__BuildControlRadPane1())
        parser.AddParsedSubObject(__BuildControl__control58())
        parser.AddParsedSubObject(__BuildControlRadSplitBar2())
        parser.AddParsedSubObject(__BuildControl__control59())
        parser.AddParsedSubObject(__BuildControlRadPane2())
        parser.AddParsedSubObject(__BuildControl__control79())
        Return splitter
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As LiteralControl
        Return New LiteralControl(vbCrLf & "        ")
    End Function

    ''' <summary>
    ''' Page view for the Other tab at index 1, bound to TabOther through its ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewWebFormOther() As Telerik.Web.UI.RadPageView
        Dim pageView As New Telerik.Web.UI.RadPageView()
        PageViewWebFormOther = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewWebFormOther"
        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(__BuildControl__control54())
        parser.AddParsedSubObject(__BuildControlRadSplitter2())
        parser.AddParsedSubObject(__BuildControl__control80())
        Return pageView
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As LiteralControl
        Return New LiteralControl(vbCrLf & "    ")
    End Function

    ''' <summary>
    ''' Multi-page for both tabs; its ID is what the tab strip's MultiPageID, the drop-down's AJAX
    ''' target and the client script's $find all refer to.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageWebFormDetails() As Telerik.Web.UI.RadMultiPage
        Dim multiPage As New Telerik.Web.UI.RadMultiPage()
        RadMultiPageWebFormDetails = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPageWebFormDetails"
        ' Starts on the first page view, in step with the first tab being selected.
        multiPage.SelectedIndex = 0
        Dim parser As IParserAccessor = multiPage
        parser.AddParsedSubObject(__BuildControl__control25())
        parser.AddParsedSubObject(__BuildControlPageViewWebFormControls())
        parser.AddParsedSubObject(__BuildControl__control53())
        parser.AddParsedSubObject(__BuildControlPageViewWebFormOther())
        parser.AddParsedSubObject(__BuildControl__control81())
        Return multiPage
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As LiteralControl
        Return New LiteralControl(vbCrLf)
    End Function

    ''' <summary>
    ''' Container panel for all visible content: the header table, tab strip, toolbar and
    ''' multi-page, added in the order they render.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim panel As New SolneZa.SDK.Web.UI.Panel()
        PanelContainer = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(__BuildControl__control16())
        parser.AddParsedSubObject(__BuildControlLabelSelectedLanguage())
        parser.AddParsedSubObject(__BuildControl__control17())
        parser.AddParsedSubObject(__BuildControlLabelSelectedLanguageDisplay())
        parser.AddParsedSubObject(__BuildControl__control18())
        parser.AddParsedSubObject(__BuildControlLabelWebForms())
        parser.AddParsedSubObject(__BuildControl__control19())
        parser.AddParsedSubObject(__BuildControlDropDownListWebForms())
        parser.AddParsedSubObject(__BuildControl__control20())
        parser.AddParsedSubObject(__BuildControlButtonAutoTranslate())
        parser.AddParsedSubObject(__BuildControl__control21())
        parser.AddParsedSubObject(__BuildControlRadTabStripLanguageDetails())
        parser.AddParsedSubObject(__BuildControl__control23())
        parser.AddParsedSubObject(__BuildControlTabToolBar1())
        parser.AddParsedSubObject(__BuildControl__control24())
        parser.AddParsedSubObject(__BuildControlRadMultiPageWebFormDetails())
        parser.AddParsedSubObject(__BuildControl__control82())
        Return panel
    End Function

    ''' <summary>
    ''' Top-level children in render order: the AJAX proxy, a line break, the script block, a line
    ''' break, then the container panel.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_translatewebforms_ascx)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(__BuildControlRadAjaxManager1())
        parser.AddParsedSubObject(__BuildControl__control14())
        parser.AddParsedSubObject(__BuildControlRadScriptBlock1())
        parser.AddParsedSubObject(__BuildControl__control15())
        parser.AddParsedSubObject(__BuildControlPanelContainer())
    End Sub

    ''' <summary>
    ''' Runs before Init, so the whole tree exists before the lifecycle reaches the child controls
    ''' and before their view state and posted data are loaded.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first, and the tree is built on top of it.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
