' Builds the whole control tree of this user control in code. There is an AJAX manager proxy that
' ties three triggers to the regions they refresh, an inline script block, and a container panel.
' That panel holds a language and resource header, a one-tab strip with a toolbar, and a multipage
' that splits a message tree from a detail panel. FrameworkInitialize runs the base initialization
' and then BuildControlTree, which calls the BuildControl functions top-down. Each function
' creates a control, stores it in a field of the same name, applies the page skin, sets properties
' and appends its children in markup order. LiteralControl pieces carry the HTML between those
' children.
Imports System.Web.UI
Imports Telerik.Web.UI
Imports SdkUI = SolneZa.SDK.Web.UI

Namespace ASP
    ''' <summary>
    ''' The fields assigned below, such as RadAjaxManager1 and LabelName, are not declared in this
    ''' class, so they come through the base type TranslateOther1 that the rest of the control's
    ''' code works against.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_translateother_ascx
        Inherits Global.Web.Base.TranslateOther1

        ''' <summary>
        ''' Shared, so one flag serves every instance in the application domain rather than one per
        ''' control.
        ''' </summary>
        Private Shared initialized As Boolean

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Setting the virtual path lets relative URLs and template resources resolve against
            ' the .ascx location even though the tree is built in code.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/TranslateOther.ascx"
            If Not initialized Then
                initialized = True
            End If
        End Sub

        ''' <summary>
        ''' CType throws if the current profile object is not a DefaultProfile, so callers get a
        ''' typed profile or an exception, never Nothing from a failed cast.
        ''' </summary>
        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False means handlers such as Page_Load are not bound by name automatically;
        ''' any event handling must be wired explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Like Profile, this is a checked cast: an application object of another type raises an
        ''' exception instead of returning Nothing.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        ''' <summary>
        ''' Produces a CRLF followed by indent spaces to reproduce markup layout; NewLine(3) gives
        ''' CRLF plus 3 spaces, NewLine(0) just CRLF, and a negative indent makes Space throw
        ''' ArgumentException.
        ''' </summary>
        Private Shared Function NewLine(indent As Integer) As String
            Return vbCrLf & Space(indent)
        End Function

        ''' <summary>
        ''' Wraps a control ID in an AjaxUpdatedControl; the ID is only a string, so a renamed
        ''' control silently stops being refreshed.
        ''' </summary>
        Private Shared Function NewUpdatedControl(controlId As String) As AjaxUpdatedControl
            Dim updated As New AjaxUpdatedControl()
            updated.ControlID = controlId
            Return updated
        End Function

        ''' <summary>
        ''' Declares which controls AJAX requests repaint. A change in DropDownListResources
        ''' refreshes RadMultiPageOther. A tree click refreshes the tree and PanelOther. The
        ''' auto-translate link refreshes PanelOther alone. Every ID here must match an ID assigned
        ''' in the builders below.
        ''' </summary>
        Private Function BuildControlRadAjaxManager1() As RadAjaxManagerProxy
            Dim manager As New RadAjaxManagerProxy()
            ' The field is assigned before configuration so other code sees the same proxy
            ' instance that goes into the tree.
            RadAjaxManager1 = manager
            manager.ID = "RadAjaxManager1"

            Dim resourcesSetting As New AjaxSetting()
            resourcesSetting.AjaxControlID = "DropDownListResources"
            resourcesSetting.UpdatedControls.Add(NewUpdatedControl("RadMultiPageOther"))
            manager.AjaxSettings.Add(resourcesSetting)

            Dim treeSetting As New AjaxSetting()
            treeSetting.AjaxControlID = "TreeViewMessages"
            treeSetting.UpdatedControls.Add(NewUpdatedControl("TreeViewMessages"))
            treeSetting.UpdatedControls.Add(NewUpdatedControl("PanelOther"))
            manager.AjaxSettings.Add(treeSetting)

            Dim translateSetting As New AjaxSetting()
            translateSetting.AjaxControlID = "LinkButtonAutoTranslateText"
            translateSetting.UpdatedControls.Add(NewUpdatedControl("PanelOther"))
            manager.AjaxSettings.Add(translateSetting)

            Return manager
        End Function

        ''' <summary>
        ''' The block has no static children; its content comes entirely from RenderRadScriptBlock1
        ''' at render time.
        ''' </summary>
        Private Function BuildControlRadScriptBlock1() As RadScriptBlock
            Dim scriptBlock As New RadScriptBlock()
            RadScriptBlock1 = scriptBlock
            scriptBlock.ID = "RadScriptBlock1"
            ' A render delegate defers writing until rendering, when every ClientID below is final
            ' and the referenced fields have been built.
            scriptBlock.SetRenderMethodDelegate(AddressOf RenderRadScriptBlock1)
            Return scriptBlock
        End Function

        ''' <summary>
        ''' Emits three script functions. The first two are prefixed with this control's ClientID so
        ''' several copies on one page do not clash. With a ClientID of "ctl00_T", it defines
        ''' ctl00_TOnClientTabSelected, which resizes headers, and ctl00_TResize, which resizes the
        ''' splitter. webFormsPageInit shows a loading cover and registers the resize function, and
        ''' it runs at load only when window.FullScreenMode is truthy.
        ''' </summary>
        Private Sub RenderRadScriptBlock1(writer As HtmlTextWriter, parameterContainer As System.Web.UI.Control)
            writer.Write(vbCrLf & "<script type=""text/javascript"">" & NewLine(3) & "function ")
            writer.Write(Me.ClientID)
            writer.Write("OnClientTabSelected(sender, args){" & NewLine(5) & "SolneZa.LayoutManager.resizeHeaders();" & NewLine(3) & "}" & NewLine(3) & "function ")
            writer.Write(Me.ClientID)
            writer.Write("Resize(){" & NewLine(8) & "var multiPage =  $find(""")
            ' RadMultiPageOther and RadSplitter1 must already be built when this runs, which holds
            ' because the delegate fires only during rendering, after FrameworkInitialize.
            writer.Write(RadMultiPageOther.ClientID)
            writer.Write(""");" & NewLine(8) & "SolneZa.LayoutManager.resizeSplitter('")
            writer.Write(RadSplitter1.ClientID)
            writer.Write("');" & NewLine(4) & "}" & vbCrLf & NewLine(4) & "function webFormsPageInit() {" & NewLine(8) & "SolneZa.LayoutManager.showPageLoadingCover(""body"");" & NewLine(8) & "SolneZa.LayoutManager.addHeaderResizeScript(")
            writer.Write(Me.ClientID)
            ' The closing if block makes the init call conditional at script load; otherwise
            ' webFormsPageInit is only defined, not called.
            writer.Write("Resize);" & NewLine(4) & "}" & NewLine(4) & "if(window.FullScreenMode){" & NewLine(8) & "webFormsPageInit();" & NewLine(4) & "}" & vbCrLf & "</script>" & vbCrLf)
        End Sub

        ''' <summary>
        ''' Static caption, so view state is off; the text is set again on every request and need
        ''' not round-trip.
        ''' </summary>
        Private Function BuildControlLabelSelectedLanguage() As SdkUI.Label
            Dim label As New SdkUI.Label()
            LabelSelectedLanguage = label
            label.SkinID = "Label"
            ' The skin is applied before the properties below are set, so explicit values such as
            ' ID and Text are not overwritten by the skin.
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelSelectedLanguage"
            label.EnableViewState = False
            label.Text = "Language:"
            Return label
        End Function

        ''' <summary>
        ''' View state stays at its default here, unlike the caption labels, so a value written by
        ''' code survives postbacks without being reassigned.
        ''' </summary>
        Private Function BuildControlLabelSelectedLanguageDisplay() As SdkUI.Label
            Dim label As New SdkUI.Label()
            LabelSelectedLanguageDisplay = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelSelectedLanguageDisplay"
            Return label
        End Function

        Private Function BuildControlLabelResources() As SdkUI.Label
            Dim label As New SdkUI.Label()
            LabelResources = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelResources"
            label.EnableViewState = False
            label.Text = "Resource:"
            Return label
        End Function

        ''' <summary>
        ''' Data binding reads each item's TypeName as the value and Name as the text, so bound
        ''' objects must expose both. AutoPostBack sends a change at once, and the AJAX setting
        ''' turns that into a partial refresh of RadMultiPageOther.
        ''' </summary>
        Private Function BuildControlDropDownListResources() As SdkUI.DropDownList
            Dim list As New SdkUI.DropDownList()
            DropDownListResources = list
            list.SkinID = "DropDownList"
            list.ApplyStyleSheetSkin(Me.Page)
            list.ID = "DropDownListResources"
            list.DataValueField = "TypeName"
            list.DataTextField = "Name"
            list.AutoPostBack = True
            Return list
        End Function

        ''' <summary>
        ''' Starts hidden; it renders only if other code sets Visible to True.
        ''' </summary>
        Private Function BuildControlButtonAutoTranslate() As SdkUI.Button
            Dim button As New SdkUI.Button()
            ButtonAutoTranslate = button
            button.SkinID = "Button"
            button.ApplyStyleSheetSkin(Me.Page)
            button.Text = "Auto Translate"
            button.ID = "ButtonAutoTranslate"
            button.Visible = False
            Return button
        End Function

        ''' <summary>
        ''' The ID goes through IAttributeAccessor rather than an ID property. PageViewID ties the
        ''' tab to PageViewMessages by string. The tab starts selected but hidden.
        ''' </summary>
        Private Function BuildControlTabMessages() As RadTab
            Dim tab As New RadTab()
            TabMessages = tab
            tab.ApplyStyleSheetSkin(Me.Page)
            DirectCast(tab, IAttributeAccessor).SetAttribute("ID", "TabMessages")
            tab.Text = "Messages"
            tab.PageViewID = "PageViewMessages"
            tab.Selected = True
            tab.Visible = False
            Return tab
        End Function

        ''' <summary>
        ''' MultiPageID links the strip to RadMultiPageOther by string, and index 0 selects the only
        ''' tab added below.
        ''' </summary>
        Private Function BuildControlRadTabStripLanguageDetails() As RadTabStrip
            Dim tabStrip As New RadTabStrip()
            RadTabStripLanguageDetails = tabStrip
            tabStrip.SkinID = "RadTabStrip"
            tabStrip.ApplyStyleSheetSkin(Me.Page)
            tabStrip.ID = "RadTabStripLanguageDetails"
            tabStrip.MultiPageID = "RadMultiPageOther"
            tabStrip.SelectedIndex = 0
            tabStrip.Tabs.Add(BuildControlTabMessages())
            Return tabStrip
        End Function

        Private Function BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = toolBar
            ' A user control created in code needs InitializeAsUserControl to attach it to the
            ' page and build its own tree before it is used.
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            Return toolBar
        End Function

        Private Function BuildControlTreeViewMessages() As RadTreeView
            Dim treeView As New RadTreeView()
            TreeViewMessages = treeView
            treeView.SkinID = "RadTreeView"
            treeView.ApplyStyleSheetSkin(Me.Page)
            treeView.ID = "TreeViewMessages"
            Return treeView
        End Function

        ''' <summary>
        ''' Left pane fixed at 250 pixels, holding only the message tree between whitespace
        ''' literals.
        ''' </summary>
        Private Function BuildControlRadPane1() As RadPane
            Dim pane As New RadPane()
            RadPane1 = pane
            pane.SkinID = "RadPane"
            pane.ApplyStyleSheetSkin(Me.Page)
            pane.ID = "RadPane1"
            pane.Width = New System.Web.UI.WebControls.Unit(250.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Dim parser As IParserAccessor = pane
            parser.AddParsedSubObject(New LiteralControl(NewLine(20)))
            ' The tree is built inside this call, so TreeViewMessages is assigned before this pane
            ' returns.
            parser.AddParsedSubObject(BuildControlTreeViewMessages())
            parser.AddParsedSubObject(New LiteralControl(NewLine(16)))
            Return pane
        End Function

        Private Function BuildControlRadSplitBar1() As RadSplitBar
            Dim splitBar As New RadSplitBar()
            RadSplitBar1 = splitBar
            splitBar.ApplyStyleSheetSkin(Me.Page)
            splitBar.ID = "RadSplitBar1"
            ' Backward collapse folds the pane before the bar, so collapsing hides the tree pane
            ' and leaves the detail pane.
            splitBar.CollapseMode = SplitBarCollapseMode.Backward
            Return splitBar
        End Function

        ''' <summary>
        ''' Caption for the row whose value LabelNameDisplay shows; unlike the header captions, it
        ''' keeps view state.
        ''' </summary>
        Private Function BuildControlLabelName() As SdkUI.Label
            Dim label As New SdkUI.Label()
            LabelName = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelName"
            label.Text = "Name:"
            Return label
        End Function

        Private Function BuildControlLabelNameDisplay() As SdkUI.Label
            Dim label As New SdkUI.Label()
            LabelNameDisplay = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelNameDisplay"
            Return label
        End Function

        Private Function BuildControlLabelOriginalText() As SdkUI.Label
            Dim label As New SdkUI.Label()
            LabelOriginalText = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelOriginalText"
            label.Text = "Original Text:"
            Return label
        End Function

        Private Function BuildControlLabelOriginalTextDisplay() As SdkUI.Label
            Dim label As New SdkUI.Label()
            LabelOriginalTextDisplay = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelOriginalTextDisplay"
            Return label
        End Function

        Private Function BuildControlLabelTranslatedText() As SdkUI.Label
            Dim label As New SdkUI.Label()
            LabelTranslatedText = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelTranslatedText"
            label.Text = "Translated Text:"
            Return label
        End Function

        ''' <summary>
        ''' Multi-line text area for the editable translation, the only input in the detail panel.
        ''' </summary>
        Private Function BuildControlTextBoxTranslatedText() As SdkUI.TextBox
            Dim textBox As New SdkUI.TextBox()
            TextBoxTranslatedText = textBox
            textBox.SkinID = "TextAreaWrap"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxTranslatedText"
            textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            textBox.MaxLength = 100
            Return textBox
        End Function

        ''' <summary>
        ''' Hidden until code shows it; a click is an AJAX trigger that repaints PanelOther only.
        ''' </summary>
        Private Function BuildControlLinkButtonAutoTranslateText() As SdkUI.LinkButton
            Dim linkButton As New SdkUI.LinkButton()
            LinkButtonAutoTranslateText = linkButton
            linkButton.SkinID = "LinkButton"
            linkButton.ApplyStyleSheetSkin(Me.Page)
            linkButton.ID = "LinkButtonAutoTranslateText"
            linkButton.Visible = False
            linkButton.Text = "[ Auto Translate ]"
            linkButton.ToolTip = "Translate automatically using the Google translation service"
            Return linkButton
        End Function

        ''' <summary>
        ''' Starts hidden, so none of its rows render until code sets Visible. It lays out a
        ''' two-column table with a spacer row, then name, original text, translated text and the
        ''' auto-translate link, then a closing spacer row.
        ''' </summary>
        Private Function BuildControlPanelOther() As SdkUI.Panel
            Dim panel As New SdkUI.Panel()
            PanelOther = panel
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelOther"
            panel.Visible = False
            ' Opens the table and the first label cell; later literals close each cell and open
            ' the next, so the pieces must stay in this order to form valid HTML.
            Dim tableStart As New LiteralControl(NewLine(24) & "<table class=""Table"" border=""0"" cellpadding=""0"" cellspacing=""0"">" & NewLine(28) & "<tr>" & NewLine(32) & "<td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & NewLine(32) & "</td>" & NewLine(28) & "</tr>" & NewLine(28) & "<tr>" & NewLine(32) & "<td class=""FieldName"">" & NewLine(36))
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(tableStart)
            parser.AddParsedSubObject(BuildControlLabelName())
            parser.AddParsedSubObject(New LiteralControl(NewLine(32) & "</td>" & NewLine(32) & "<td class=""FieldValue"">" & NewLine(36)))
            parser.AddParsedSubObject(BuildControlLabelNameDisplay())
            parser.AddParsedSubObject(New LiteralControl(NewLine(32) & "</td>" & NewLine(28) & "</tr>" & NewLine(28) & "<tr>" & NewLine(32) & "<td class=""FieldName"">" & NewLine(36)))
            parser.AddParsedSubObject(BuildControlLabelOriginalText())
            parser.AddParsedSubObject(New LiteralControl(NewLine(32) & "</td>" & NewLine(32) & "<td class=""FieldValue"">" & NewLine(36)))
            parser.AddParsedSubObject(BuildControlLabelOriginalTextDisplay())
            ' The extra Top class on this caption cell pairs it with the multi-line text box in
            ' the value cell.
            parser.AddParsedSubObject(New LiteralControl(NewLine(32) & "</td>" & NewLine(28) & "</tr>" & NewLine(28) & "<tr>" & NewLine(32) & "<td class=""FieldName Top"">" & NewLine(36)))
            parser.AddParsedSubObject(BuildControlLabelTranslatedText())
            parser.AddParsedSubObject(New LiteralControl(NewLine(32) & "</td>" & NewLine(32) & "<td class=""FieldValue"">" & NewLine(36)))
            parser.AddParsedSubObject(BuildControlTextBoxTranslatedText())
            ' This row leaves the caption cell empty so the link lines up under the value column.
            parser.AddParsedSubObject(New LiteralControl(NewLine(32) & "</td>" & NewLine(28) & "</tr>" & NewLine(28) & "<tr>" & NewLine(32) & "<td class=""FieldName"">" & NewLine(32) & "</td>" & NewLine(32) & "<td class=""FieldValue"">" & NewLine(36)))
            parser.AddParsedSubObject(BuildControlLinkButtonAutoTranslateText())
            parser.AddParsedSubObject(New LiteralControl(NewLine(32) & "</td>" & NewLine(28) & "</tr>" & NewLine(28) & "<tr>" & NewLine(32) & "<td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & NewLine(32) & "</td>" & NewLine(28) & "</tr>" & NewLine(24) & "</table>" & NewLine(20)))
            Return panel
        End Function

        Private Function BuildControlRadPane2() As RadPane
            Dim pane As New RadPane()
            RadPane2 = pane
            pane.SkinID = "RadPane"
            pane.ApplyStyleSheetSkin(Me.Page)
            pane.ID = "RadPane2"
            Dim leading As New LiteralControl(NewLine(20))
            Dim parser As IParserAccessor = pane
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(BuildControlPanelOther())
            parser.AddParsedSubObject(New LiteralControl(NewLine(16)))
            Return pane
        End Function

        ''' <summary>
        ''' Vertical orientation sets the panes side by side in order: tree pane, split bar, detail
        ''' pane. VisibleDuringInit False keeps the splitter hidden until its client-side setup
        ''' finishes.
        ''' </summary>
        Private Function BuildControlRadSplitter1() As RadSplitter
            Dim splitter As New RadSplitter()
            RadSplitter1 = splitter
            splitter.SkinID = "RadSplitter"
            splitter.ApplyStyleSheetSkin(Me.Page)
            splitter.ID = "RadSplitter1"
            splitter.BorderSize = 0
            splitter.Orientation = System.Web.UI.WebControls.Orientation.Vertical
            splitter.VisibleDuringInit = False
            splitter.PanesBorderSize = 0
            Dim leading As New LiteralControl(NewLine(16))
            Dim parser As IParserAccessor = splitter
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(BuildControlRadPane1())
            parser.AddParsedSubObject(New LiteralControl(NewLine(16)))
            parser.AddParsedSubObject(BuildControlRadSplitBar1())
            parser.AddParsedSubObject(New LiteralControl(NewLine(16)))
            parser.AddParsedSubObject(BuildControlRadPane2())
            parser.AddParsedSubObject(New LiteralControl(NewLine(12)))
            Return splitter
        End Function

        ''' <summary>
        ''' The single page view, selected to match the selected tab and the multipage index 0.
        ''' </summary>
        Private Function BuildControlPageViewMessages() As RadPageView
            Dim pageView As New RadPageView()
            PageViewMessages = pageView
            pageView.SkinID = "RadPageView"
            pageView.ApplyStyleSheetSkin(Me.Page)
            pageView.ID = "PageViewMessages"
            pageView.Selected = True
            Dim leading As New LiteralControl(NewLine(12))
            Dim parser As IParserAccessor = pageView
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(BuildControlRadSplitter1())
            parser.AddParsedSubObject(New LiteralControl(NewLine(8)))
            Return pageView
        End Function

        ''' <summary>
        ''' Holds the page views the tab strip switches between. This is the control refreshed when
        ''' the resource list changes.
        ''' </summary>
        Private Function BuildControlRadMultiPageOther() As RadMultiPage
            Dim multiPage As New RadMultiPage()
            RadMultiPageOther = multiPage
            multiPage.SkinID = "RadMultiPage"
            multiPage.ApplyStyleSheetSkin(Me.Page)
            multiPage.ID = "RadMultiPageOther"
            multiPage.SelectedIndex = 0
            Dim leading As New LiteralControl(NewLine(8))
            Dim parser As IParserAccessor = multiPage
            parser.AddParsedSubObject(leading)
            parser.AddParsedSubObject(BuildControlPageViewMessages())
            parser.AddParsedSubObject(New LiteralControl(NewLine(4)))
            Return multiPage
        End Function

        ''' <summary>
        ''' Outer wrapper. A div encloses the header table, the tab strip and the toolbar, and the
        ''' multipage follows after the div closes, still inside this panel.
        ''' </summary>
        Private Function BuildControlPanelContainer() As SdkUI.Panel
            Dim panel As New SdkUI.Panel()
            PanelContainer = panel
            panel.SkinID = "Panel"
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelContainer"
            panel.IsHeaderContainer = True
            Dim tableStart As New LiteralControl(NewLine(4) & "<div>" & NewLine(8) & "<table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & NewLine(12) & "<tr>" & NewLine(16) & "<td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & NewLine(16) & "</td>" & NewLine(12) & "</tr>" & NewLine(12) & "<tr>" & NewLine(16) & "<td class=""FieldName"">")
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(tableStart)
            parser.AddParsedSubObject(BuildControlLabelSelectedLanguage())
            parser.AddParsedSubObject(New LiteralControl("</td>" & NewLine(16) & "<td class=""FieldValue"">"))
            parser.AddParsedSubObject(BuildControlLabelSelectedLanguageDisplay())
            parser.AddParsedSubObject(New LiteralControl("</td>" & NewLine(12) & "</tr>" & NewLine(12) & "<tr>" & NewLine(16) & "<td class=""FieldName"">"))
            parser.AddParsedSubObject(BuildControlLabelResources())
            parser.AddParsedSubObject(New LiteralControl("</td>" & NewLine(16) & "<td class=""FieldValue"">"))
            parser.AddParsedSubObject(BuildControlDropDownListResources())
            ' A non-breaking space keeps the drop-down and the hidden button apart when the button
            ' is shown.
            parser.AddParsedSubObject(New LiteralControl("&nbsp;"))
            parser.AddParsedSubObject(BuildControlButtonAutoTranslate())
            parser.AddParsedSubObject(New LiteralControl("</td>" & NewLine(12) & "</tr>" & NewLine(12) & "<tr>" & NewLine(16) & "<td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & NewLine(16) & "</td>" & NewLine(12) & "</tr>" & NewLine(8) & "</table>" & NewLine(8)))
            ' The tab strip is built after the header table so it renders below it and above the
            ' toolbar.
            parser.AddParsedSubObject(BuildControlRadTabStripLanguageDetails())
            parser.AddParsedSubObject(New LiteralControl(NewLine(8)))
            parser.AddParsedSubObject(BuildControlTabToolBar1())
            parser.AddParsedSubObject(New LiteralControl(NewLine(4) & "</div>" & NewLine(4)))
            parser.AddParsedSubObject(BuildControlRadMultiPageOther())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Return panel
        End Function

        ''' <summary>
        ''' Adds the three top-level children in render order: the AJAX proxy, the script block,
        ''' then the container panel. The control argument is the instance itself.
        ''' </summary>
        Private Sub BuildControlTree(control As interface_base_usercontrols_translateother_ascx)
            Dim manager As RadAjaxManagerProxy = BuildControlRadAjaxManager1()
            Dim parser As IParserAccessor = control
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(NewLine(1)))
            parser.AddParsedSubObject(BuildControlRadScriptBlock1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(BuildControlPanelContainer())
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization comes first, so the tree is built on a fully initialized
            ' control.
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
