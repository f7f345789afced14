' Builds the control tree of a page that shows current version details in a label table and holds
' a hidden single-selection grid inside a tabbed multi-page view. Each builder method creates one
' control, sets its properties, stores it in a page member and returns it, and container builders
' add their children in markup order through IParserAccessor.AddParsedSubObject.
' FrameworkInitialize drives the whole build: it runs the base initialization, then
' __BuildControlTree sets the master page and registers __BuildControlContent1 as the template for
' the master's main placeholder, and last it adds the file dependencies. Two pieces of shared
' state are set up once per type: the wrapped dependency list, built by the first constructed
' instance, and the reflected tracing method, which may be Nothing. Every builder reports its
' control to that optional tracing method, and when the method is Nothing each report does
' nothing.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_checkupdates_aspx
        Inherits Global.Web.Base.CheckUpdates
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

        ''' <summary>
        ''' Shared by every instance of the page type, so the dependency list below is built by the
        ''' first constructor that runs, and later instances reuse it.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped result of GetWrappedFileDependencies; typed as Object because it is
        ''' only passed back to AddWrappedFileDependencies during FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Resolved once, when the shared fields are initialized; it stays Nothing when the tracing
        ''' assembly or its method cannot be found, and then every trace report on this page is
        ''' skipped.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, before the shared check, so each page object knows its own
            ' app-relative path.
            Me.AppRelativeVirtualPath = "~/Interface/Base/CheckUpdates.aspx"
            If Not __initialized Then
                ' A VB array declared with upper bound 4 has five slots, 0 to 4, one for each file
                ' listed below: the page, its master page and three user controls.
                Dim dependencies(4) As String
                dependencies(0) = "~/Interface/Base/CheckUpdates.aspx"
                dependencies(1) = "~/App_Themes_Code/Default/Main.master"
                dependencies(2) = "~/Interface/Base/UserControls/SessionInformation.ascx"
                dependencies(3) = "~/Interface/Base/UserControls/TabToolBar.ascx"
                dependencies(4) = "~/Interface/Base/UserControls/Grid/Grid.ascx"
                ' The wrapped list is stored before the flag is set, so any instance that sees
                ' __initialized as True also finds __fileDependencies filled.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so 30,000,000 comes to about 347 days
            ' (30,000,000 / 86,400 ≈ 347.2). This lets long requests on this page run without
            ' being cut off by the usual limit.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' The CType cast throws an InvalidCastException if the request's profile is of another
        ''' type, and it returns Nothing when Context.Profile is Nothing.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False turns off automatic wiring of handlers named by convention, such as
        ''' Page_Load. Page event handlers must therefore be attached explicitly, for example with
        ''' Handles clauses.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Casts the running HttpApplication to global_asax so the page can use that type's
        ''' members; the cast fails if the application object is of any other type.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            ' Literal whitespace placed before the AJAX proxy in the content placeholder. Its
            ' TemplateControl is set to this page because it is a direct child of the content
            ' template.
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            ctrl.TemplateControl = Me
            ' Passes the control, Nothing, two fixed integers and a flag unchanged to the optional
            ' tracing helper; nothing on the page reads these values back.
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 470, 6, True})
            Return ctrl
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            ' Calling GetType with throwOnError False and ignoreCase False returns Nothing instead
            ' of throwing when the assembly or type is missing. Pages therefore still load on
            ' hosts without the BrowserLink tracing library.
            Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod looks up a public method by its exact name and can itself return
                ' Nothing, which the caller handles in the same way as a missing type.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The method is invoked with a Nothing target, so it is called as a static method,
                ' and the array's elements become its argument list in order.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManagerProxy
            Dim ctrl As New Telerik.Web.UI.RadAjaxManagerProxy()
            ' The new proxy is published through the RadAjaxManager1 member before its ID is set,
            ' so page code can reach this instance after the tree is built.
            RadAjaxManager1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "RadAjaxManager1"
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 476, 138, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf)
            ctrl.TemplateControl = Me
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 614, 2, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            ' Opens the outer div inside PanelContainer; the matching close tag comes in the first
            ' half of __BuildControl__control17.
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 709, 13, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTabVersionInfo() As Telerik.Web.UI.RadTab
            Dim ctrl As New Telerik.Web.UI.RadTab()
            TabVersionInfo = ctrl
            ' ApplyStyleSheetSkin(Me) applies the page theme's stylesheet skin. No SkinID is set
            ' for this tab, so only the theme's default tab skin applies.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Text = "Version Information"
            ' Links the tab to the RadPageView whose ID is PageViewVersionInformation, built in
            ' __BuildControlPageViewVersionInformation. The two strings must match for the tab to
            ' switch to that view.
            ctrl.PageViewID = "PageViewVersionInformation"
            ' Writes ID through IAttributeAccessor, so it is stored as an attribute on the tab
            ' item and does not go through a control ID property.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabVersionInfo")
            ' The tab strip's only tab is hidden, so no tab header shows. The page view is still
            ' displayed because the multi-page selects index 0 and the view is marked Selected.
            CType(ctrl, Telerik.Web.UI.ControlItem).Visible = False
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 888, 165, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As Telerik.Web.UI.RadTabCollection)
            ' Fills the strip's Tabs collection; with a single tab added, SelectedIndex 0 on the
            ' strip refers to this hidden tab.
            Dim tab As Telerik.Web.UI.RadTab = __BuildControlTabVersionInfo()
            __ctrl.Add(tab)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadTabStripCheckUpdates() As Telerik.Web.UI.RadTabStrip
            Dim ctrl As New Telerik.Web.UI.RadTabStrip()
            RadTabStripCheckUpdates = ctrl
            ' SkinID is set before ApplyStyleSheetSkin so the theme lookup uses the named skin
            ' "RadTabStrip". If the two lines are swapped, the default skin is applied.
            ctrl.SkinID = "RadTabStrip"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadTabStripCheckUpdates"
            ' Ties the strip to the RadMultiPage with ID RadMultiPageUpdate. Both controls use
            ' index 0, so the selected tab and the selected view stay in step.
            ctrl.MultiPageID = "RadMultiPageUpdate"
            ctrl.SelectedIndex = 0
            __BuildControl__control5(ctrl.Tabs)
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 722, 376, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1098, 6, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
            ' The field has the base type Web.Base.TabToolBar, so the page works with the toolbar
            ' through that type while the object itself is the concrete user control.
            TabToolBar1 = CType(ctrl, Global.Web.Base.TabToolBar)
            ' Ties the user control to the hosting page before its ID is set and before it is
            ' added to the panel's children.
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "TabToolBar1"
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1104, 50, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1154, 6, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            ' Opens the version table, a spacer row and the first name cell. The table's tags are
            ' split across literals placed around the labels and are only closed in
            ' __BuildControl__control16, so any added row must keep the open and close tags
            ' balanced across these literals.
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
                "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td class=""FieldName"">" & vbCrLf &
                "                    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1219, 279, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelMonitorVersion() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelMonitorVersion = ctrl
            ' Label captions use the "Label" skin. SkinID is set before ApplyStyleSheetSkin for
            ' the same ordering reason as on the tab strip.
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LabelMonitorVersion"
            ctrl.Text = "Monitor Version:"
            ' The caption is fixed and set again on every request, so it is left out of view state
            ' to keep the page payload smaller.
            ctrl.EnableViewState = False
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1498, 165, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
                "                </td>" & vbCrLf &
                "                <td class=""FieldValue"">" & vbCrLf &
                "                    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1663, 86, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelMonitorVersionDisplay() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            ' Value labels like this one have no static text and keep the default view state, so a
            ' value assigned on one request survives postbacks.
            LabelMonitorVersionDisplay = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LabelMonitorVersionDisplay"
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1749, 99, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td class=""FieldName"">" & vbCrLf &
                "                    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1848, 122, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelWebVersion() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            ' Second caption and value pair. It follows the same pattern: a fixed caption without
            ' view state next to an empty, skinned value label.
            LabelWebVersion = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LabelWebVersion"
            ctrl.Text = "Web Version:"
            ctrl.EnableViewState = False
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1970, 157, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
                "                </td>" & vbCrLf &
                "                <td class=""FieldValue"">" & vbCrLf &
                "                    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2127, 86, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelWebVersionDisplay() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelWebVersionDisplay = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LabelWebVersionDisplay"
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2213, 95, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td class=""FieldName"">" & vbCrLf &
                "                    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2308, 122, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelWebUser() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            ' Third row of the table. The row is opened by the preceding literal and closed by the
            ' one after the value label.
            LabelWebUser = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LabelWebUser"
            ctrl.Text = "Web User:"
            ctrl.EnableViewState = False
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2430, 151, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
                "                </td>" & vbCrLf &
                "                <td class=""FieldValue"">" & vbCrLf &
                "                    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2581, 86, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelWebUserDisplay() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelWebUserDisplay = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LabelWebUserDisplay"
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2667, 92, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
            ' Closes the web user row, inserts a spacer row and opens the row for the last-updated
            ' caption.
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td class=""FieldName"">" & vbCrLf &
                "                    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2759, 247, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelLastUpdated() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            ' Caption for the final data row, paired with LabelLastUpdatedDisplay in the next
            ' value cell.
            LabelLastUpdated = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LabelLastUpdated"
            ctrl.Text = "Last Updated:"
            ctrl.EnableViewState = False
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3006, 159, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
                "                </td>" & vbCrLf &
                "                <td class=""FieldValue"">" & vbCrLf &
                "                    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3165, 86, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelLastUpdatedDisplay() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelLastUpdatedDisplay = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LabelLastUpdatedDisplay"
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3251, 96, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
            ' Closes the last data row, adds a closing spacer row and ends the table opened in
            ' __BuildControl__control8.
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "        </table>" & vbCrLf &
                "    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3347, 191, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelCurrentVersions() As SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New SolneZa.SDK.Web.UI.Panel()
            ' The panel holds the whole version table. Its children are added in the order they
            ' render, so caption and value labels must stay between the literals that wrap their
            ' cells.
            PanelCurrentVersions = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PanelCurrentVersions"
            ' The panel is used through IParserAccessor so children are added the way markup
            ' parsing adds them, which for a Panel adds each one to its Controls collection.
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control8())
            parser.AddParsedSubObject(__BuildControlLabelMonitorVersion())
            parser.AddParsedSubObject(__BuildControl__control9())
            parser.AddParsedSubObject(__BuildControlLabelMonitorVersionDisplay())
            parser.AddParsedSubObject(__BuildControl__control10())
            parser.AddParsedSubObject(__BuildControlLabelWebVersion())
            parser.AddParsedSubObject(__BuildControl__control11())
            parser.AddParsedSubObject(__BuildControlLabelWebVersionDisplay())
            parser.AddParsedSubObject(__BuildControl__control12())
            parser.AddParsedSubObject(__BuildControlLabelWebUser())
            parser.AddParsedSubObject(__BuildControl__control13())
            parser.AddParsedSubObject(__BuildControlLabelWebUserDisplay())
            parser.AddParsedSubObject(__BuildControl__control14())
            parser.AddParsedSubObject(__BuildControlLabelLastUpdated())
            parser.AddParsedSubObject(__BuildControl__control15())
            parser.AddParsedSubObject(__BuildControlLabelLastUpdatedDisplay())
            parser.AddParsedSubObject(__BuildControl__control16())
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1160, 2397, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
            ' Closes the div that holds the tab strip, toolbar and table, then opens the div for
            ' the multi-page. That div has hidden overflow and a custom DontChangeOverFlow
            ' attribute, which is written to the output as literal text.
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf &
                "</div>" & vbCrLf &
                "<div style=""display:block;overflow:hidden;"" DontChangeOverFlow=""true"">" & vbCrLf &
                "    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3557, 86, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3744, 10, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3884, 14, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3954, 18, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGridAvailableUpdates() As interface_base_usercontrols_grid_grid_ascx
            ' The grid is stored as Web.Base.Grid, like the toolbar, and is initialized against
            ' the page before its ID and settings are applied.
            Dim ctrl As New interface_base_usercontrols_grid_grid_ascx()
            GridAvailableUpdates = CType(ctrl, Global.Web.Base.Grid)
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "GridAvailableUpdates"
            ' The grid starts hidden, and a hidden control renders no output, so it stays off the
            ' page until code sets Visible to True.
            ctrl.Visible = False
            ctrl.EnableSorting = False
            ctrl.EnableSelectAll = False
            ' Rows can be selected only one at a time, since multi-row selection and select-all
            ' are off. Sorting, paging, filtering, grouping, export, caching and refresh are also
            ' disabled, which leaves a fixed list.
            ctrl.EnableRowSelection = True
            ctrl.EnableMultiRowSelection = False
            ctrl.EnableRefresh = False
            ctrl.EnablePaging = False
            ctrl.EnableMaxHeight = True
            ctrl.EnableGridSettings = False
            ctrl.EnableFiltering = False
            ctrl.EnableAutoResize = True
            ctrl.EnableExport = False
            ctrl.EnableCache = False
            ctrl.EnableGrouping = False
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3972, 466, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4438, 14, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelCheckUpdates() As SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New SolneZa.SDK.Web.UI.Panel()
            ' Wraps the grid between two whitespace literals so the grid has its own container
            ' inside the page view.
            PanelCheckUpdates = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PanelCheckUpdates"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control20())
            parser.AddParsedSubObject(__BuildControlGridAvailableUpdates())
            parser.AddParsedSubObject(__BuildControl__control21())
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3898, 573, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4471, 10, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPageViewVersionInformation() As Telerik.Web.UI.RadPageView
            Dim ctrl As New Telerik.Web.UI.RadPageView()
            PageViewVersionInformation = ctrl
            ctrl.SkinID = "RadPageView"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PageViewVersionInformation"
            ' Marking the view Selected and selecting index 0 on the multi-page both point at this
            ' view, so it is the one shown on the first render.
            ctrl.Selected = True
            ' The inline overflow:hidden style is set as a raw attribute and is written out
            ' exactly as given.
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "overflow:hidden;")
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control19())
            parser.AddParsedSubObject(__BuildControlPanelCheckUpdates())
            parser.AddParsedSubObject(__BuildControl__control22())
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3754, 749, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4503, 6, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPageUpdate() As Telerik.Web.UI.RadMultiPage
            Dim ctrl As New Telerik.Web.UI.RadMultiPage()
            RadMultiPageUpdate = ctrl
            ctrl.SkinID = "RadMultiPage"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadMultiPageUpdate"
            ' This multi-page holds one page view, so index 0 is its only valid selection and
            ' matches the tab strip's SelectedIndex.
            ctrl.SelectedIndex = 0
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control18())
            parser.AddParsedSubObject(__BuildControlPageViewVersionInformation())
            parser.AddParsedSubObject(__BuildControl__control23())
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3643, 889, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4532, 10, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New SolneZa.SDK.Web.UI.Panel()
            PanelContainer = ctrl
            ' Like the other direct children of the content template, the container gets this page
            ' as its TemplateControl.
            ctrl.TemplateControl = Me
            ctrl.SkinID = "Panel"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PanelContainer"
            ' IsHeaderContainer is set on this outer panel only and not on the inner panels.
            ctrl.IsHeaderContainer = True
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control4())
            parser.AddParsedSubObject(__BuildControlRadTabStripCheckUpdates())
            parser.AddParsedSubObject(__BuildControl__control6())
            parser.AddParsedSubObject(__BuildControlTabToolBar1())
            parser.AddParsedSubObject(__BuildControl__control7())
            parser.AddParsedSubObject(__BuildControlPanelCurrentVersions())
            parser.AddParsedSubObject(__BuildControl__control17())
            ' The multi-page comes after the table and the literal that opens the second div, and
            ' the final literal closes that div. These three must stay in this order to keep the
            ' markup well formed.
            parser.AddParsedSubObject(__BuildControlRadMultiPageUpdate())
            parser.AddParsedSubObject(__BuildControl__control24())
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 616, 3945, False})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf)
            ctrl.TemplateControl = Me
            __PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4561, 2, True})
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            ' The controls are added in this order: whitespace, AJAX proxy, whitespace, container
            ' panel, whitespace. This order fixes the render order inside the placeholder.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(__BuildControl__control2())
            parser.AddParsedSubObject(__BuildControlRadAjaxManager1())
            parser.AddParsedSubObject(__BuildControl__control3())
            parser.AddParsedSubObject(__BuildControlPanelContainer())
            parser.AddParsedSubObject(__BuildControl__control25())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_checkupdates_aspx)
            ' An empty title is set here; code that runs later in the page lifecycle can assign
            ' the real one.
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Main.master"
            ' The PageId property lives on the SDK Page type, so the page is cast to that type to
            ' set it.
            CType(__ctrl, SolneZa.SDK.Web.UI.Page).PageId = 29
            ' With Always, the page's view state is always encrypted, whether or not any control
            ' asks for encryption.
            __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
            ' Makes the browser return to the same scroll position after a postback, which helps
            ' on a long grid.
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' The culture is initialized before the content template is registered, so the
            ' controls built from it later use the culture chosen here.
            Me.InitializeCulture()
            ' The key must equal the ID of a ContentPlaceHolder in Main.master. The template only
            ' stores a delegate to __BuildControlContent1, so the content controls are created
            ' when the master instantiates it, not here.
            Me.AddContentTemplate("ContentPlaceHolderMain", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, so the base class is ready before the master
            ' page and content template are set on this page.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            ' Adds the shared dependency list built by the first constructor. The list is filled
            ' before any FrameworkInitialize call because the constructor always runs first.
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant instead of computing a hash at run time.
            Return 1307208710
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request straight to the base page pipeline; the override adds no behavior
            ' of its own.
            MyBase.ProcessRequest(context)
        End Sub

    End Class
End Namespace
