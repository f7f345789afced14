' Builds the server control tree of a user control for picking a map pack, viewing its comments
' and maps, and choosing whether to overwrite files, and stores each named control in a field
' inherited from Web.GameHosting.ServiceMaps1 so base-class code can reach it. FrameworkInitialize
' starts __BuildControlTree, which descends depth first through builder methods. Each builder
' creates one control, applies its skin and properties, adds its children through
' AddParsedSubObject in render order, and returns it to its parent. Literal markup between the
' server controls forms the div and table layout, so the order of adds decides where each control
' lands in the HTML. Each built control is also passed to an optional tracing helper found by
' reflection, and those calls do nothing when the helper is absent.
Namespace ASP
    ''' <summary>
    ''' Concrete control type for ServiceMaps.ascx. Beyond building the tree, it only exposes the
    ''' request's profile and the application instance in typed form.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_servicemaps_ascx
        Inherits Global.Web.GameHosting.ServiceMaps1

        ''' <summary>
        ''' Shared by every instance of the class. The constructor sets it to True on the first
        ''' construction, and no other member of this class reads it.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Resolved once, when the class is first used, by __PageInspector_LoadHelper. It stays
        ''' Nothing when the tracing assembly cannot be found, and __PageInspector_SetTraceData
        ''' checks for that before every call.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' The base constructor runs first, so base-class field initializers are in place
            ' before the virtual path is assigned.
            MyBase.New()
            ' The app-relative path ties this instance to its markup file, so relative URLs that
            ' the control resolves are based on the GameHosting UserControls folder.
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceMaps.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed view of the request's profile. CType throws InvalidCastException if the configured
        ''' profile is not a DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False turns off automatic hookup of handlers named like Page_Load for this
        ''' control, so its lifecycle events run only where handlers are attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Typed view of the running HttpApplication as the site's global_asax class. The cast
        ''' throws if the application instance is of another type.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            ' Opens the outer header div ahead of the tab strip. The matching close tag comes from
            ' __BuildControl__control5, which then opens the second div.
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
            ' Each trace call passes the new control plus fixed values, unchanged, to the helper.
            ' The same pattern repeats in every builder below and has no effect on what is
            ' rendered.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 326, 13, True})
            Return literal
        End Function

        ''' <summary>
        ''' Type.GetType with throwOnError set to False returns Nothing instead of throwing when the
        ''' tracing assembly is not present, so class initialization never fails for that reason.
        ''' GetMethod likewise returns Nothing if the named method does not exist.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Invokes the static helper with Nothing as the target and skips the call entirely when
        ''' the helper was not found. An exception thrown inside the helper would surface wrapped in
        ''' a TargetInvocationException.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTabMapPacks() As Telerik.Web.UI.RadTab
            Dim tab As Telerik.Web.UI.RadTab = New Telerik.Web.UI.RadTab()
            ' Assigning the inherited field first gives base-class code its handle to this tab,
            ' since the tab is reached through the strip's Tabs collection rather than through the
            ' control tree.
            TabMapPacks = tab
            tab.ApplyStyleSheetSkin(Me.Page)
            tab.Text = "Map Packs"
            ' PageViewID must equal the ID set in __BuildControlPageViewMapPacks. That match is
            ' what pairs this tab with the page view holding the map-pack panel.
            tab.PageViewID = "PageViewMapPacks"
            ' The ID is written as a plain attribute through IAttributeAccessor instead of being
            ' set through a property.
            CType(tab, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabMapPacks")
            ' The tab starts hidden while its page view is still marked selected, so the panel can
            ' show without a tab header unless other code sets TabMapPacks.Visible back to True.
            tab.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {tab, Nothing, 504, 142, False})
            Return tab
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Telerik.Web.UI.RadTabCollection)
            Dim tab As Telerik.Web.UI.RadTab = __BuildControlTabMapPacks()
            __ctrl.Add(tab)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadTabStripMapPacks() As Telerik.Web.UI.RadTabStrip
            Dim tabStrip As Telerik.Web.UI.RadTabStrip = New Telerik.Web.UI.RadTabStrip()
            RadTabStripMapPacks = tabStrip
            ' SkinID is set before ApplyStyleSheetSkin because the theme skin is looked up by
            ' SkinID when it is applied. Every builder here that sets a SkinID keeps that order.
            tabStrip.SkinID = "RadTabStrip"
            tabStrip.ApplyStyleSheetSkin(Me.Page)
            tabStrip.ID = "RadTabStripMapPacks"
            ' MultiPageID names the multi-page built in __BuildControlRadMultiPageMapPacks. Both
            ' controls start at SelectedIndex 0, so the first tab and the first page view line up.
            tabStrip.MultiPageID = "RadMultiPageMapPacks"
            tabStrip.SelectedIndex = 0
            ' Tabs are added through the strip's Tabs collection rather than through
            ' AddParsedSubObject. This happens after the strip's own properties are set.
            __BuildControl__control3(tabStrip.Tabs)
            Me.__PageInspector_SetTraceData(New Object() {tabStrip, Nothing, 339, 352, False})
            Return tabStrip
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            ' Whitespace-only literal that keeps the line break and indentation between the tab
            ' strip and the toolbar in the rendered markup.
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 691, 6, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            ' The toolbar user control is created with New rather than loaded from its markup
            ' path, so InitializeAsUserControl must run to tie it to the page and build its own
            ' tree before it joins this one.
            Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx = New interface_base_usercontrols_tabtoolbar_ascx()
            ' The inherited field is typed as the toolbar's base class, Web.Base.TabToolBar, hence
            ' the cast from the concrete control type.
            TabToolBar1 = CType(toolBar, Global.Web.Base.TabToolBar)
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            Me.__PageInspector_SetTraceData(New Object() {toolBar, Nothing, 697, 50, False})
            Return toolBar
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            ' Closes the header div and opens a second div with display:block that holds the
            ' multi-page. Its close tag is emitted by __BuildControl__control30.
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 747, 40, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 890, 10, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 995, 14, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            ' Opens the form table, a spacer row and the first row's name cell. The label and
            ' drop-down that __BuildControlPanelMapPacks adds next land in this cell and the
            ' following value cell, and __BuildControl__control27 closes the table.
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1061, 311, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelMapPack() As SolneZa.SDK.Web.UI.Label
            Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelMapPack = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelMapPack"
            label.Text = "Map Pack:"
            ' The caption text is fixed here and set again on every request, so turning view state
            ' off loses nothing. The other caption labels follow the same rule.
            label.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1372, 126, False})
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1498, 98, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListMapPack() As SolneZa.SDK.Web.UI.DropDownList
            Dim dropDownList As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListMapPack = dropDownList
            dropDownList.SkinID = "DropDownList"
            dropDownList.ApplyStyleSheetSkin(Me.Page)
            dropDownList.ID = "DropDownListMapPack"
            ' Changing the selection posts the form back at once, so the server sees each new
            ' choice without a separate submit.
            dropDownList.AutoPostBack = True
            dropDownList.ToolTip = "Select the map pack to install."
            ' Items come from data binding done by other code. Each bound item must expose Name
            ' for the shown text and MapPackId for the value, otherwise binding throws.
            dropDownList.DataTextField = "Name"
            dropDownList.DataValueField = "MapPackId"
            Me.__PageInspector_SetTraceData(New Object() {dropDownList, Nothing, 1596, 223, False})
            Return dropDownList
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1819, 68, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1970, 26, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelComments() As SolneZa.SDK.Web.UI.Label
            Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelComments = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelComments"
            label.Text = "Comments:"
            label.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1996, 127, False})
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2123, 22, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ' Two CSS classes are set, FieldName and Top, which differ from the plain FieldName
            ' used on the first row's name cell.
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName Top")
            ' Children are added as leading literal, label, then trailing literal, matching the
            ' markup order. The same shape repeats in every cell builder below.
            Dim leadingLiteral As System.Web.UI.LiteralControl = __BuildControl__control13()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim trailingLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            label = __BuildControlLabelComments()
            parser.AddParsedSubObject(label)
            trailingLiteral = __BuildControl__control14()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 1944, 206, False})
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2195, 26, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCommentsDisplay() As SolneZa.SDK.Web.UI.Label
            ' Unlike the caption labels, this one has no text at build time and keeps view state
            ' on. Text that other code assigns on one request therefore survives later postbacks.
            Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelCommentsDisplay = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelCommentsDisplay"
            label.HtmlEncode = False
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 2221, 112, False})
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2333, 22, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingLiteral As System.Web.UI.LiteralControl = __BuildControl__control16()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim trailingLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            label = __BuildControlLabelCommentsDisplay()
            parser.AddParsedSubObject(label)
            trailingLiteral = __BuildControl__control17()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2172, 188, False})
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control12()
            __ctrl.Add(nameCell)
            Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control15()
            __ctrl.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRComments() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
            ' Built as a server-side row with an ID, so the whole comments row, both cells
            ' included, can be shown or hidden as one control through TRComments.
            TRComments = row
            row.ID = "TRComments"
            __BuildControl__control11(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 1887, 496, False})
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As System.Web.UI.LiteralControl
            ' Whitespace between the comments row and the map-list row. Only the two server rows
            ' themselves emit the tr tags here.
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2383, 18, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2483, 26, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelMapList() As SolneZa.SDK.Web.UI.Label
            Dim label As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelMapList = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelMapList"
            label.Text = "Maps:"
            label.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 2509, 122, False})
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2631, 22, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ' Uses the same FieldName Top classes as the comments caption cell, keeping both
            ' captions styled alike next to taller value cells.
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName Top")
            Dim leadingLiteral As System.Web.UI.LiteralControl = __BuildControl__control21()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim trailingLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            label = __BuildControlLabelMapList()
            parser.AddParsedSubObject(label)
            trailingLiteral = __BuildControl__control22()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2457, 201, False})
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As System.Web.UI.LiteralControl
            ' Wraps the list box in a white div capped at 300 pixels high with vertical scrolling,
            ' so a long map list does not stretch the table.
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        <div style=""max-height:300px;overflow-y:auto;background-color:white;"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2703, 126, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlListBoxMapList() As Telerik.Web.UI.RadListBox
            Dim listBox As Telerik.Web.UI.RadListBox = New Telerik.Web.UI.RadListBox()
            ListBoxMapList = listBox
            listBox.SkinID = "RadListBox"
            listBox.ApplyStyleSheetSkin(Me.Page)
            listBox.ID = "ListBoxMapList"
            ' Each item renders with its own check box, so several maps can be marked at once
            ' rather than through a single selection.
            listBox.CheckBoxes = True
            ' Names the client function emitted by __BuildControl__control31. The name is only a
            ' string here, so renaming either side breaks the link without any server-side error.
            listBox.OnClientSelectedIndexChanged = "mapListItemClicked"
            Me.__PageInspector_SetTraceData(New Object() {listBox, Nothing, 2829, 164, False})
            Return listBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As System.Web.UI.LiteralControl
            ' Closes the scrolling div opened in __BuildControl__control24. The value cell's
            ' closing td is then written by the cell control itself.
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2993, 54, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingLiteral As System.Web.UI.LiteralControl = __BuildControl__control24()
            Dim listBox As Telerik.Web.UI.RadListBox
            Dim trailingLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            listBox = __BuildControlListBoxMapList()
            parser.AddParsedSubObject(listBox)
            trailingLiteral = __BuildControl__control25()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2680, 372, False})
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control20()
            __ctrl.Add(nameCell)
            ' Same name-then-value order as __BuildControl__control11, so the Maps caption renders
            ' left of the list.
            Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control23()
            __ctrl.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRMapList() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
            ' As with TRComments, the row is a server control with an ID, so the maps caption and
            ' list can be handled together through TRMapList.
            TRMapList = row
            row.ID = "TRMapList"
            __BuildControl__control19(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 2401, 674, False})
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As System.Web.UI.LiteralControl
            ' Starts the overwrite row with an empty name cell, so the check box sits under the
            ' value column in line with the fields above.
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3075, 164, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxOverwriteFiles() As SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
            ' No SkinID is set here, so ApplyStyleSheetSkin uses the theme's default CheckBox
            ' skin, if the theme defines one.
            CheckBoxOverwriteFiles = checkBox
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxOverwriteFiles"
            checkBox.Text = "Overwrite existing files"
            checkBox.ToolTip = "Overwrite files if they already exist. If this option is checked the service will be stopped while the maps pack is installed."
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 3239, 235, False})
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As System.Web.UI.LiteralControl
            ' Closes the overwrite row, adds a closing spacer row and ends the table begun in
            ' __BuildControl__control8.
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3474, 227, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelMapPacks() As SolneZa.SDK.Web.UI.Panel
            Dim panel As SolneZa.SDK.Web.UI.Panel = New SolneZa.SDK.Web.UI.Panel()
            ' The panel's children form one table. The order runs: table start, map-pack label,
            ' value-cell markup, drop-down, row end, comments row, gap, map-list row, overwrite
            ' row start, check box, table end. The two server rows sit between literals, so each
            ' must render as a complete tr or the table markup breaks.
            PanelMapPacks = panel
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelMapPacks"
            Dim tableStartLiteral As System.Web.UI.LiteralControl = __BuildControl__control8()
            Dim overwriteCheckBox As SolneZa.SDK.Web.UI.CheckBox
            Dim tableEndLiteral As System.Web.UI.LiteralControl
            Dim mapPackLabel As SolneZa.SDK.Web.UI.Label
            Dim mapPackValueLiteral As System.Web.UI.LiteralControl
            Dim mapPackDropDown As SolneZa.SDK.Web.UI.DropDownList
            Dim mapPackRowEndLiteral As System.Web.UI.LiteralControl
            Dim commentsRow As System.Web.UI.HtmlControls.HtmlTableRow
            Dim betweenRowsLiteral As System.Web.UI.LiteralControl
            Dim mapListRow As System.Web.UI.HtmlControls.HtmlTableRow
            Dim overwriteRowLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = panel
            parser.AddParsedSubObject(tableStartLiteral)
            mapPackLabel = __BuildControlLabelMapPack()
            parser.AddParsedSubObject(mapPackLabel)
            mapPackValueLiteral = __BuildControl__control9()
            parser.AddParsedSubObject(mapPackValueLiteral)
            mapPackDropDown = __BuildControlDropDownListMapPack()
            parser.AddParsedSubObject(mapPackDropDown)
            mapPackRowEndLiteral = __BuildControl__control10()
            parser.AddParsedSubObject(mapPackRowEndLiteral)
            commentsRow = __BuildControlTRComments()
            parser.AddParsedSubObject(commentsRow)
            betweenRowsLiteral = __BuildControl__control18()
            parser.AddParsedSubObject(betweenRowsLiteral)
            mapListRow = __BuildControlTRMapList()
            parser.AddParsedSubObject(mapListRow)
            overwriteRowLiteral = __BuildControl__control26()
            parser.AddParsedSubObject(overwriteRowLiteral)
            overwriteCheckBox = __BuildControlCheckBoxOverwriteFiles()
            parser.AddParsedSubObject(overwriteCheckBox)
            tableEndLiteral = __BuildControl__control27()
            parser.AddParsedSubObject(tableEndLiteral)
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 1009, 2711, False})
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3720, 10, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPageViewMapPacks() As Telerik.Web.UI.RadPageView
            Dim pageView As Telerik.Web.UI.RadPageView = New Telerik.Web.UI.RadPageView()
            PageViewMapPacks = pageView
            pageView.SkinID = "RadPageView"
            pageView.ApplyStyleSheetSkin(Me.Page)
            pageView.ID = "PageViewMapPacks"
            ' Marked selected to agree with SelectedIndex 0 on the multi-page, so this view's
            ' content is the one shown, even though its tab starts hidden.
            pageView.Selected = True
            Dim leadingLiteral As System.Web.UI.LiteralControl = __BuildControl__control7()
            Dim panel As SolneZa.SDK.Web.UI.Panel
            Dim trailingLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = pageView
            ' Whitespace literals on either side of the panel keep the indentation of the markup
            ' inside the page view.
            parser.AddParsedSubObject(leadingLiteral)
            panel = __BuildControlPanelMapPacks()
            parser.AddParsedSubObject(panel)
            trailingLiteral = __BuildControl__control28()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {pageView, Nothing, 900, 2852, False})
            Return pageView
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3752, 6, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPageMapPacks() As Telerik.Web.UI.RadMultiPage
            Dim multiPage As Telerik.Web.UI.RadMultiPage = New Telerik.Web.UI.RadMultiPage()
            RadMultiPageMapPacks = multiPage
            multiPage.SkinID = "RadMultiPage"
            multiPage.ApplyStyleSheetSkin(Me.Page)
            multiPage.ID = "RadMultiPageMapPacks"
            ' Index 0 is the only page view added below, matching the strip's SelectedIndex of 0.
            multiPage.SelectedIndex = 0
            Dim leadingLiteral As System.Web.UI.LiteralControl = __BuildControl__control6()
            Dim pageView As Telerik.Web.UI.RadPageView
            Dim trailingLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = multiPage
            parser.AddParsedSubObject(leadingLiteral)
            pageView = __BuildControlPageViewMapPacks()
            parser.AddParsedSubObject(pageView)
            trailingLiteral = __BuildControl__control29()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {multiPage, Nothing, 787, 2994, False})
            Return multiPage
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As System.Web.UI.LiteralControl
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3781, 10, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
            Dim panel As SolneZa.SDK.Web.UI.Panel = New SolneZa.SDK.Web.UI.Panel()
            PanelContainer = panel
            panel.SkinID = "Panel"
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelContainer"
            ' The skin is applied before IsHeaderContainer is set, so a skin value for that
            ' property would be overridden by this assignment.
            panel.IsHeaderContainer = True
            Dim openingLiteral As System.Web.UI.LiteralControl = __BuildControl__control2()
            Dim tabStrip As Telerik.Web.UI.RadTabStrip
            Dim toolBarLiteral As System.Web.UI.LiteralControl
            Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx
            Dim multiPageLiteral As System.Web.UI.LiteralControl
            Dim multiPage As Telerik.Web.UI.RadMultiPage
            Dim closingLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = panel
            ' The outer panel receives, in order, the opening div, tab strip, toolbar spacing,
            ' toolbar, div switch, multi-page and closing div, so the tabs and toolbar render
            ' above the page content.
            parser.AddParsedSubObject(openingLiteral)
            tabStrip = __BuildControlRadTabStripMapPacks()
            parser.AddParsedSubObject(tabStrip)
            toolBarLiteral = __BuildControl__control4()
            parser.AddParsedSubObject(toolBarLiteral)
            toolBar = __BuildControlTabToolBar1()
            parser.AddParsedSubObject(toolBar)
            multiPageLiteral = __BuildControl__control5()
            parser.AddParsedSubObject(multiPageLiteral)
            multiPage = __BuildControlRadMultiPageMapPacks()
            parser.AddParsedSubObject(multiPage)
            closingLiteral = __BuildControl__control30()
            parser.AddParsedSubObject(closingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 233, 3577, False})
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As System.Web.UI.LiteralControl
            ' Client handler named by the list box. It reads the clicked item from args and flips
            ' its checked state, so clicking an item's text toggles its check box as well.
            Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function mapListItemClicked(sender, args) {" & vbCrLf & vbCrLf & "        var i = args.get_item();" & vbCrLf & "        i.set_checked(!i.get_checked());" & vbCrLf & "    } " & vbCrLf & "</script>")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3810, 179, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_servicemaps_ascx)
            Dim containerPanel As SolneZa.SDK.Web.UI.Panel = __BuildControlPanelContainer()
            Dim scriptLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(containerPanel)
            scriptLiteral = __BuildControl__control31()
            parser.AddParsedSubObject(scriptLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base call runs first, then the tree is built. All inherited control fields are
            ' assigned here, before later lifecycle events of the base class can use them.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
