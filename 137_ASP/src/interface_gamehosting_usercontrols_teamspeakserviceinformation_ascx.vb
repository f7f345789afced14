' Builds the complete server-side control tree for a TeamSpeak service information user control on
' top of Web.GameHosting.TeamSpeakServiceInformation. That base class supplies every control field
' assigned here and the LinkButtonClick handler. FrameworkInitialize starts one top-down pass:
' __BuildControlTree asks builder methods for controls, and each builder creates its control,
' stores it in its field when it has one, sets properties, adds children in markup order and
' returns it to its parent. The result is a two-tab strip over a two-page multipage, joined to
' each other and to a Telerik AJAX proxy only by string IDs, so an ID change must be repeated
' wherever that string appears. Most builders also hand their control to an optional tracing
' helper that is looked up once by reflection and skipped when it is absent.
Option Explicit On
Option Strict On
Option Infer Off

Namespace ASP
''' <summary>
''' The class is not Partial and declares none of the control fields it assigns, so
''' RadAjaxManagerProxy1, the labels, buttons, panels and the rest are members inherited from
''' TeamSpeakServiceInformation. Changing a field's name or type there changes what these builders
''' compile against.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_teamspeakserviceinformation_ascx
    Inherits Web.GameHosting.TeamSpeakServiceInformation

    ''' <summary>
    ''' Shared by every instance in the application domain; the constructor sets it during the first
    ''' construction, so the guarded block runs once per domain rather than once per request.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Resolved once, when the type is first initialized, and then shared by all instances. It
    ''' stays Nothing when the tracing assembly cannot be loaded or has no public SetTraceData
    ''' method, and in that case every trace call below does nothing.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    ''' <summary>
    ''' Runs the base constructor first, so the base class's own setup is finished before the
    ''' virtual path is assigned.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' ASP.NET resolves "~" and relative URLs used inside this control against the folder of
        ' this path. For example, a relative image URL resolves under
        ' ~/Interface/GameHosting/UserControls/, so the value has to match where the control's
        ' markup actually lives.
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/TeamSpeakServiceInformation.ascx"
        ' Only the first construction in the application domain enters this block, and all the
        ' block does is record that it has run.
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    #Region " Page Object Model "
    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType returns Nothing when Context.Profile is Nothing and throws
            ' InvalidCastException when the configured profile is some other type, so a caller
            ' gets either a DefaultProfile, Nothing or an exception.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off automatic wiring of methods by name, such as Page_Load. Handlers
    ''' in the base class then run only when they are wired explicitly, the way the Click handlers
    ''' are attached in the command button builders below.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            ' Throws InvalidCastException when the running application object is not the
            ' global_asax type, so this property can only be used where that application class is
            ' the one in force.
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
    #End Region

    ''' <summary>
    ''' Target of the tab strip's own AJAX setting: naming the strip itself means a tab click
    ''' re-renders the strip, so its selected tab stays in step with the page view shown.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "RadTabStripTeamSpeakServiceHome"
        Return ctrl
    End Function

    ''' <summary>
    ''' Second target of the tab strip setting. The multipage is refreshed too, because the page
    ''' view it shows changes with the selected tab.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "RadMultiPageServiceHome"
        Return ctrl
    End Function

    ''' <summary>
    ''' Targets are added in this order, strip first and then multipage. Each target is its own
    ''' AjaxUpdatedControl instance, even though the same ID appears again in the other settings.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        __ctrl.Add(Me.__BuildControl__control5())
        __ctrl.Add(Me.__BuildControl__control6())
    End Sub

    ''' <summary>
    ''' AJAX setting whose initiator is the tab strip; a request raised by the strip re-renders both
    ''' targets that __BuildControl__control4 lists.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Telerik.Web.UI.AjaxSetting
        Dim ctrl As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
        ' The initiator is named only by string. It must equal the ID given in
        ' __BuildControlRadTabStripTeamSpeakServiceHome, or the setting matches no control.
        ctrl.AjaxControlID = "RadTabStripTeamSpeakServiceHome"
        Me.__BuildControl__control4(ctrl.UpdatedControls)
        Return ctrl
    End Function

    ''' <summary>
    ''' A fresh instance with the same ControlID as the one in __BuildControl__control6. Instances
    ''' are never shared between settings, because each belongs to exactly one UpdatedControls
    ''' collection.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "RadMultiPageServiceHome"
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the one-entry target list of the Start button setting.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        __ctrl.Add(Me.__BuildControl__control9())
    End Sub

    ''' <summary>
    ''' Start button setting: a postback from LinkButtonStart re-renders only the multipage, for
    ''' example the status label inside it, and leaves the tab strip as it is.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Telerik.Web.UI.AjaxSetting
        Dim ctrl As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
        ' Must equal the ID set in __BuildControlLinkButtonStart; the two are joined only by this
        ' string.
        ctrl.AjaxControlID = "LinkButtonStart"
        Me.__BuildControl__control8(ctrl.UpdatedControls)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "RadMultiPageServiceHome"
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the one-entry target list of the Restart button setting.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        __ctrl.Add(Me.__BuildControl__control12())
    End Sub

    ''' <summary>
    ''' Same shape as the Start setting, keyed to LinkButtonRestart, and also limited to refreshing
    ''' the multipage.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Telerik.Web.UI.AjaxSetting
        Dim ctrl As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
        ctrl.AjaxControlID = "LinkButtonRestart"
        Me.__BuildControl__control11(ctrl.UpdatedControls)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "RadMultiPageServiceHome"
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the one-entry target list of the Stop button setting.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        __ctrl.Add(Me.__BuildControl__control15())
    End Sub

    ''' <summary>
    ''' Keyed to LinkButtonStop; like Start and Restart, it refreshes the multipage only.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Telerik.Web.UI.AjaxSetting
        Dim ctrl As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
        ctrl.AjaxControlID = "LinkButtonStop"
        Me.__BuildControl__control14(ctrl.UpdatedControls)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Telerik.Web.UI.AjaxUpdatedControl
        Dim ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
        ctrl.ControlID = "RadMultiPageServiceHome"
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the one-entry target list of the Save button setting.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
        __ctrl.Add(Me.__BuildControl__control18())
    End Sub

    ''' <summary>
    ''' ButtonSaveService sits inside the multipage, so refreshing the multipage also re-renders the
    ''' button that raised the request.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Telerik.Web.UI.AjaxSetting
        Dim ctrl As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
        ctrl.AjaxControlID = "ButtonSaveService"
        Me.__BuildControl__control17(ctrl.UpdatedControls)
        Return ctrl
    End Function

    ''' <summary>
    ''' Registers five settings in this order: tab strip, Start, Restart, Stop, Save. The TSDNS link
    ''' buttons, the owner and web admin links and the nested record control have no setting of
    ''' their own in this list.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Telerik.Web.UI.AjaxSettingsCollection)
        __ctrl.Add(Me.__BuildControl__control3())
        __ctrl.Add(Me.__BuildControl__control7())
        __ctrl.Add(Me.__BuildControl__control10())
        __ctrl.Add(Me.__BuildControl__control13())
        __ctrl.Add(Me.__BuildControl__control16())
    End Sub

    ''' <summary>
    ''' Builds the AJAX proxy that carries this control's settings. Telerik's proxy works together
    ''' with a RadAjaxManager on the hosting page, so the settings take effect only on pages that
    ''' have one.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManagerProxy1() As Telerik.Web.UI.RadAjaxManagerProxy
        Dim ctrl As Telerik.Web.UI.RadAjaxManagerProxy = New Telerik.Web.UI.RadAjaxManagerProxy()
        ' The field is assigned before the settings are built, so it already refers to the proxy
        ' while the rest of the tree is being put together.
        RadAjaxManagerProxy1 = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ID = "RadAjaxManagerProxy1"
        ' The settings are filled directly into the proxy's own AjaxSettings collection, in the
        ' order __BuildControl__control2 adds them.
        Me.__BuildControl__control2(ctrl.AjaxSettings)
        ' Passes the finished proxy and fixed values to the optional trace helper. The values are
        ' handed through unchanged and have no effect when the helper was not found.
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 378, 1464, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Looks up a public method by name on a tracing helper type through reflection. Type.GetType
    ''' with throwOnError False returns Nothing instead of throwing when the assembly or type is
    ''' absent, and ignoreCase False requires the exact casing.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        ' When the type is missing, the method returns Nothing, and GetMethod also returns Nothing
        ' when the type has no public method of that name. Either way the caller receives Nothing
        ' and the trace calls stay inert.
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Invokes the helper as a shared method, with Nothing as its target, passing the array as the
    ''' argument list. When the lookup failed at type initialization, each call costs one Nothing
    ''' check.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' An exception thrown inside the helper comes back from Invoke wrapped in
            ' TargetInvocationException and would interrupt the builder that called this.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Line break that separates the AJAX proxy from the container panel. Each LiteralControl in
    ''' this class is static text rendered verbatim, so its whitespace shows up in the page source.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1842, 2, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
        ' Opens the BottomBorder div that wraps the tab strip. Its closing tag comes from
        ' __BuildControl__control22, so the two literals have to be edited together.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""BottomBorder"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1937, 42, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' First tab, index 0 in the strip's Tabs collection, which is the tab the strip selects on
    ''' first render.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTabServiceInfo() As Telerik.Web.UI.RadTab
        Dim ctrl As Telerik.Web.UI.RadTab = New Telerik.Web.UI.RadTab()
        TabServiceInfo = ctrl
        ' With stylesheet themes, skin values are applied first and properties set after this call
        ' override them. For that reason the text and page view link come after it.
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabServiceInfo")
        ctrl.Text = "Service Information"
        ' This is the only link between the tab and its page: the string must equal the ID set in
        ' __BuildControlPageViewServiceInfo.
        ctrl.PageViewID = "PageViewServiceInfo"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2167, 146, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Second tab, index 1, which points at the actions page view.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTabServiceActions() As Telerik.Web.UI.RadTab
        Dim ctrl As Telerik.Web.UI.RadTab = New Telerik.Web.UI.RadTab()
        TabServiceActions = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabServiceActions")
        ctrl.Text = "Actions"
        ' Must equal the ID set in __BuildControlPageViewServiceActions. Clicking "Actions" shows
        ' the page view whose ID matches this string.
        ctrl.PageViewID = "PageViewServiceActions"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2331, 140, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' The order of Add here is the index order: Service Information is index 0 and Actions is
    ''' index 1, and the strip's SelectedIndex of 0 relies on that.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As Telerik.Web.UI.RadTabCollection)
        __ctrl.Add(Me.__BuildControlTabServiceInfo())
        __ctrl.Add(Me.__BuildControlTabServiceActions())
    End Sub

    ''' <summary>
    ''' Builds the tab strip that switches between the two page views of the multipage.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripTeamSpeakServiceHome() As Telerik.Web.UI.RadTabStrip
        Dim ctrl As Telerik.Web.UI.RadTabStrip = New Telerik.Web.UI.RadTabStrip()
        RadTabStripTeamSpeakServiceHome = ctrl
        ' SkinID is set before ApplyStyleSheetSkin because that call picks the skin by SkinID. If
        ' it were set afterwards, the "RadTabStrip" skin would not be applied.
        DirectCast(ctrl, Telerik.Web.UI.RadDataBoundControl).SkinID = "RadTabStrip"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "RadTabStripTeamSpeakServiceHome"
        ' Starts on index 0, the Service Information tab. This matches the multipage's
        ' SelectedIndex of 0, so tab and page agree on the first render.
        ctrl.SelectedIndex = 0
        ' Names the multipage only by string. This value, the AJAX targets and
        ' DynamicTabsTabStrip's sibling strings must all stay in step with the IDs actually
        ' assigned.
        ctrl.MultiPageID = "RadMultiPageServiceHome"
        Me.__BuildControl__control21(ctrl.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1979, 545, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As System.Web.UI.LiteralControl
        ' Closes the BottomBorder div opened by __BuildControl__control20 and indents the
        ' multipage that follows.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2524, 18, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As System.Web.UI.LiteralControl
        ' Indentation before the first page view inside the multipage.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2648, 10, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As System.Web.UI.LiteralControl
        ' Indentation before PanelServiceInfo inside its page view.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2719, 14, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As System.Web.UI.LiteralControl
        ' Opens the info container div and the two-column table that every later row of
        ' PanelServiceInfo lives in, starting with a spacer row spanning both columns. The
        ' matching </table></div> comes from __BuildControl__control77 at the end of the panel.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                <div class=""ObjectInformationContainer"">" & vbCrLf & "                <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2803, 299, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As System.Web.UI.LiteralControl
        ' Opening of the owner row. It lives inside PlaceHolderOwnerInfo, so hiding that
        ' placeholder drops the whole <tr>, not just the cell contents.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3167, 104, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Caption for the owner row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelOwnerId() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelOwnerId = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelOwnerId"
        ' With view state off, the caption comes from this builder on every request instead of
        ' from posted view state. The same holds for each label below that turns view state off.
        DirectCast(ctrl, System.Web.UI.Control).EnableViewState = False
        ctrl.Text = "Owner:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3271, 123, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As System.Web.UI.LiteralControl
        ' Ends the caption cell and opens the value cell, which holds both the plain owner label
        ' and the owner link.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3394, 110, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Plain-text form of the owner value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelOwnerIdDisplay() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelOwnerIdDisplay = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelOwnerIdDisplay"
        DirectCast(ctrl, System.Web.UI.Control).EnableViewState = False
        ' Starts hidden while HyperLinkOwnerIdDisplay stays visible, so by default the owner
        ' appears as a link. Showing plain text means switching the Visible flags of both
        ' controls.
        DirectCast(ctrl, System.Web.UI.Control).Visible = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3504, 132, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Link form of the owner value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkOwnerIdDisplay() As SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkOwnerIdDisplay = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "HyperLink"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "HyperLinkOwnerIdDisplay"
        ' Nothing here sets its NavigateUrl or Text, and with view state off, whatever is put
        ' there has to be set again on every request.
        DirectCast(ctrl, System.Web.UI.Control).EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3636, 165, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As System.Web.UI.LiteralControl
        ' Closes the owner value cell and row, keeping the complete row inside the placeholder.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3801, 76, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Wraps the entire owner &lt;tr&gt;, from opening literal to closing literal. Toggling Visible
    ''' therefore shows or drops the row as a unit without leaving a half-open row in the table.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderOwnerInfo() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderOwnerInfo = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ID = "PlaceHolderOwnerInfo"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' Children are added in markup order, which is also render order: row opening, caption,
        ' cell switch, plain label, link, row close.
        parser.AddParsedSubObject(Me.__BuildControl__control26())
        parser.AddParsedSubObject(Me.__BuildControlLabelOwnerId())
        parser.AddParsedSubObject(Me.__BuildControl__control27())
        parser.AddParsedSubObject(Me.__BuildControlLabelOwnerIdDisplay())
        parser.AddParsedSubObject(Me.__BuildControlHyperLinkOwnerIdDisplay())
        parser.AddParsedSubObject(Me.__BuildControl__control28())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3102, 800, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As System.Web.UI.LiteralControl
        ' Indentation between the owner placeholder and the unique id placeholder.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3902, 18, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As System.Web.UI.LiteralControl
        ' Same row opening as the owner row, here for the unique id row.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4099, 104, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Caption for the unique id row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelUniqueId() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelUniqueId = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelUniqueId"
        DirectCast(ctrl, System.Web.UI.Control).EnableViewState = False
        ctrl.Text = "Unique Id:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4203, 128, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4331, 110, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Value label for the unique id.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelUniqueIdDisplay() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelUniqueIdDisplay = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelUniqueIdDisplay"
        ' With view state off, the value must be set on every request, or the label renders empty
        ' after a postback.
        DirectCast(ctrl, System.Web.UI.Control).EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4441, 117, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As System.Web.UI.LiteralControl
        ' Closes the unique id row inside its placeholder.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4558, 76, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Placeholder that wraps the complete unique id row, like the owner placeholder does for its
    ''' row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderUniqueId() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderUniqueId = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ID = "PlaceHolderUniqueId"
        ' The permission expression is passed verbatim to the SDK placeholder. Its format and
        ' effect are defined by that control, and nothing in this class reads it.
        ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,6,16,20})"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' Same row-in-placeholder shape as the owner row, so whatever hides this placeholder
        ' removes the complete row.
        parser.AddParsedSubObject(Me.__BuildControl__control30())
        parser.AddParsedSubObject(Me.__BuildControlLabelUniqueId())
        parser.AddParsedSubObject(Me.__BuildControl__control31())
        parser.AddParsedSubObject(Me.__BuildControlLabelUniqueIdDisplay())
        parser.AddParsedSubObject(Me.__BuildControl__control32())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3920, 739, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As System.Web.UI.LiteralControl
        ' Indentation before the server-side TSDNS row.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4659, 18, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As System.Web.UI.LiteralControl
        ' Indentation inside the TSDNS caption cell.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4753, 26, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Caption of the TSDNS row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelTSDNS() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelTSDNS = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelTSDNS"
        DirectCast(ctrl, System.Web.UI.Control).EnableViewState = False
        ctrl.Text = "TSDNS:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4779, 150, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As System.Web.UI.LiteralControl
        ' Indentation before the caption cell closes.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4929, 22, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Server-side &lt;td&gt; for the TSDNS caption. It is an HtmlTableCell because its row,
    ''' TRTSDNS, is an HtmlTableRow, and that row's Cells collection only accepts cells.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As System.Web.UI.HtmlControls.HtmlTableCell
        ' The "td" tag name makes it render as a data cell rather than a header cell.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' The class goes through the attribute accessor, so it renders as a plain class attribute
        ' exactly as written, matching the literal cells in the other rows.
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control36())
        parser.AddParsedSubObject(Me.__BuildControlLabelTSDNS())
        parser.AddParsedSubObject(Me.__BuildControl__control37())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4731, 225, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As System.Web.UI.LiteralControl
        ' Indentation inside the TSDNS value cell, before the editor panel.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5001, 26, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As System.Web.UI.LiteralControl
        ' Indentation before the hostname entry.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5076, 30, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Hostname entry of the TSDNS editor. It is the only input both TSDNS validators check.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxLabelTSDNS() As SolneZa.SDK.Web.UI.TextBoxLabel
        Dim ctrl As SolneZa.SDK.Web.UI.TextBoxLabel = New SolneZa.SDK.Web.UI.TextBoxLabel()
        TextBoxLabelTSDNS = ctrl
        ' Skins are passed by name to the composite's two inner parts; this builder does not call
        ' ApplyStyleSheetSkin for it.
        ctrl.LabelSkinID = "Label"
        ctrl.TextBoxSkinID = "TextBox"
        ' Both validators point at this ID through ControlToValidate, so renaming it breaks them.
        DirectCast(ctrl, System.Web.UI.Control).ID = "TextBoxLabelTSDNS"
        ' Length 50 is the only upper limit on the hostname set in this class, because the regular
        ' expression below repeats without a bound.
        ctrl.MaxLength = 50
        ctrl.TextBoxCss = "width:75px;"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5106, 236, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As System.Web.UI.LiteralControl
        ' Separator between the host part and the domain. It shows only when LabelTSDNSDot is made
        ' visible.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(" . ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5410, 3, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Holds the dot separator between the hostname entry and the domain list.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelTSDNSDot() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelTSDNSDot = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelTSDNSDot"
        ' Hidden together with DropDownListTSDNSDomain and the Apply and Cancel buttons, so the
        ' first render shows only the hostname entry and Change.
        DirectCast(ctrl, System.Web.UI.Control).Visible = False
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' The dot is a child literal rather than Text, so it renders inside the label's own tag.
        parser.AddParsedSubObject(Me.__BuildControl__control41())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5342, 90, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As System.Web.UI.LiteralControl
        ' Indentation before the domain list.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5432, 30, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Domain list for the TSDNS name. No items are added here, so anything it offers has to be
    ''' filled in at run time.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListTSDNSDomain() As SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListTSDNSDomain = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "DropDownListTSDNSDomain"
        DirectCast(ctrl, System.Web.UI.Control).Visible = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5462, 111, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As System.Web.UI.LiteralControl
        ' Indentation before the Change button.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5573, 30, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Change button of the TSDNS editor; visible from the start.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonChangeTSDNS() As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonChangeTSDNS = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "LinkButton"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LinkButtonChangeTSDNS"
        ' Change has no ValidationGroup, so it validates only the default group and never runs the
        ' two TSDNS validators.
        DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).Text = "[ Change ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5603, 160, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As System.Web.UI.LiteralControl
        ' Indentation before the Apply button.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5763, 30, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Apply button of the TSDNS editor; hidden from the start.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonApplyTSDNS() As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonApplyTSDNS = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "LinkButton"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LinkButtonApplyTSDNS"
        DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).Text = "[ Apply ]"
        DirectCast(ctrl, System.Web.UI.Control).Visible = False
        ' Apply shares the TSDNS group with both validators, so it is the only button in this tree
        ' that triggers them. For example, an empty hostname blocks Apply but not Save or Start.
        DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).ValidationGroup = "TSDNS"
        ctrl.DisableOnSubmit = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5793, 222, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As System.Web.UI.LiteralControl
        ' Indentation before the Cancel button.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6015, 30, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Cancel button of the TSDNS editor; hidden from the start.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonCancelTSDNS() As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonCancelTSDNS = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "LinkButton"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LinkButtonCancelTSDNS"
        ' Like Change, Cancel has no ValidationGroup, so an invalid or empty hostname does not
        ' stop it.
        DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).Text = "[ Cancel ]"
        DirectCast(ctrl, System.Web.UI.Control).Visible = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6045, 176, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As System.Web.UI.LiteralControl
        ' Opens the Validator div around both validators. Its </div> is in
        ' __BuildControl__control48.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            <div class=""Validator"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6221, 87, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Required check on the hostname. It is needed alongside the pattern check because the regular
    ''' expression validator treats empty input as valid and would let it through.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidatorTSDNS() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim ctrl As SolneZa.SDK.Web.UI.RequiredFieldValidator = New SolneZa.SDK.Web.UI.RequiredFieldValidator()
        RequiredFieldValidatorTSDNS = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "RequiredFieldValidatorTSDNS"
        ' Dynamic display reserves no space in the layout until the error message appears.
        DirectCast(ctrl, System.Web.UI.WebControls.BaseValidator).Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        DirectCast(ctrl, System.Web.UI.WebControls.BaseValidator).ControlToValidate = "TextBoxLabelTSDNS"
        DirectCast(ctrl, System.Web.UI.WebControls.BaseValidator).ValidationGroup = "TSDNS"
        ' On failure, the browser moves focus to the hostname entry so it can be corrected right
        ' away.
        DirectCast(ctrl, System.Web.UI.WebControls.BaseValidator).SetFocusOnError = True
        DirectCast(ctrl, System.Web.UI.WebControls.BaseValidator).ErrorMessage = "The hostname is required."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6308, 303, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As System.Web.UI.LiteralControl
        ' Indentation between the two validators.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6611, 34, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Pattern check on the hostname in the same TSDNS group.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRegularExpressionValidatorTSDNS() As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Dim ctrl As SolneZa.SDK.Web.UI.RegularExpressionValidator = New SolneZa.SDK.Web.UI.RegularExpressionValidator()
        RegularExpressionValidatorTSDNS = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "RegularExpressionValidatorTSDNS"
        DirectCast(ctrl, System.Web.UI.WebControls.BaseValidator).Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        DirectCast(ctrl, System.Web.UI.WebControls.BaseValidator).ControlToValidate = "TextBoxLabelTSDNS"
        DirectCast(ctrl, System.Web.UI.WebControls.BaseValidator).ValidationGroup = "TSDNS"
        DirectCast(ctrl, System.Web.UI.WebControls.BaseValidator).SetFocusOnError = True
        ' The pattern has no end anchor, but this validator accepts only a match that starts at
        ' position 0 and spans the whole input, so it acts fully anchored. For example, "ts-01"
        ' passes ("t", then "s-01"), "-ts" fails on its first character, and "ts.host" fails
        ' because "." is outside the class.
        DirectCast(ctrl, System.Web.UI.WebControls.RegularExpressionValidator).ValidationExpression = "^[a-zA-Z0-9]([a-zA-Z0-9\-]{0,})*"
        DirectCast(ctrl, System.Web.UI.WebControls.BaseValidator).ErrorMessage = "The hostname is not valid."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6645, 368, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As System.Web.UI.LiteralControl
        ' Closes the Validator div opened by __BuildControl__control46.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7013, 32, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Groups the whole TSDNS editor in one container inside the value cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelTSDNS() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As SolneZa.SDK.Web.UI.Panel = New SolneZa.SDK.Web.UI.Panel()
        PanelTSDNS = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "PanelTSDNS"
        ' Children are added in markup order, so the entry, dot, domain list, Change, Apply,
        ' Cancel and validators render left to right in that sequence.
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control40())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxLabelTSDNS())
        parser.AddParsedSubObject(Me.__BuildControlLabelTSDNSDot())
        parser.AddParsedSubObject(Me.__BuildControl__control42())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListTSDNSDomain())
        parser.AddParsedSubObject(Me.__BuildControl__control43())
        parser.AddParsedSubObject(Me.__BuildControlLinkButtonChangeTSDNS())
        parser.AddParsedSubObject(Me.__BuildControl__control44())
        parser.AddParsedSubObject(Me.__BuildControlLinkButtonApplyTSDNS())
        parser.AddParsedSubObject(Me.__BuildControl__control45())
        parser.AddParsedSubObject(Me.__BuildControlLinkButtonCancelTSDNS())
        parser.AddParsedSubObject(Me.__BuildControl__control46())
        parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorTSDNS())
        parser.AddParsedSubObject(Me.__BuildControl__control47())
        parser.AddParsedSubObject(Me.__BuildControlRegularExpressionValidatorTSDNS())
        parser.AddParsedSubObject(Me.__BuildControl__control48())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5027, 2037, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As System.Web.UI.LiteralControl
        ' Indentation before the TSDNS value cell closes.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7064, 22, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Server-side value cell that hosts PanelTSDNS.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control39())
        parser.AddParsedSubObject(Me.__BuildControlPanelTSDNS())
        parser.AddParsedSubObject(Me.__BuildControl__control49())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4978, 2113, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Adds the caption cell and then the value cell, giving the TSDNS row the same two columns as
    ''' the table's colspan=2 spacer rows.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        __ctrl.Add(Me.__BuildControl__control35())
        __ctrl.Add(Me.__BuildControl__control38())
    End Sub

    ''' <summary>
    ''' Server-side &lt;tr&gt; with a field of its own, so the whole TSDNS row can be hidden as one.
    ''' Unlike the placeholder rows, its tags come from the row and cell objects rather than from
    ''' literals.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTRTSDNS() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        TRTSDNS = ctrl
        ctrl.ID = "TRTSDNS"
        ' Cells go through the row's Cells collection instead of AddParsedSubObject; this
        ' collection is the path the row's children take here.
        Me.__BuildControl__control34(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4677, 2437, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As System.Web.UI.LiteralControl
        ' Opens the connection info row. It is plain literal markup, so unlike the owner row there
        ' is no server object that hides the row as a whole.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7114, 92, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Caption for the connection info row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelConnectionInfo() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelConnectionInfo = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelConnectionInfo"
        DirectCast(ctrl, System.Web.UI.Control).EnableViewState = False
        ctrl.Text = "Connection Info:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7206, 169, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As System.Web.UI.LiteralControl
        ' Ends the caption cell and opens the connection info value cell.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7375, 98, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Plain-text form of the connection info.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelConnectionInfoDisplay() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelConnectionInfoDisplay = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelConnectionInfoDisplay"
        DirectCast(ctrl, System.Web.UI.Control).EnableViewState = False
        ' Both this label and HyperLinkConnectionInfoDisplay start hidden, so the row shows only
        ' its caption until one of them is made visible.
        DirectCast(ctrl, System.Web.UI.Control).Visible = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7473, 139, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7612, 26, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Link form of the connection info.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkConnectionInfoDisplay() As SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkConnectionInfoDisplay = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "HyperLink"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "HyperLinkConnectionInfoDisplay"
        ' Keeps view state on, unlike the owner link, so property changes made to it after view
        ' state tracking begins are restored on postbacks.
        DirectCast(ctrl, System.Web.UI.Control).Visible = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7638, 131, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As System.Web.UI.LiteralControl
        ' Closes the connection info row.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7769, 68, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As System.Web.UI.LiteralControl
        ' Opens the web admin row inside PlaceHolderWebAdmin.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7901, 104, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Caption for the web admin row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelWebAdmin() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelWebAdmin = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelWebAdmin"
        DirectCast(ctrl, System.Web.UI.Control).EnableViewState = False
        ctrl.Text = "Web Admin:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8005, 128, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As System.Web.UI.LiteralControl
        ' Ends the caption cell and opens the web admin value cell.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8133, 110, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Web admin link. No URL or text is set here, so both have to be supplied at run time.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkWebAdmin() As SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkWebAdmin = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "HyperLink"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "HyperLinkWebAdmin"
        DirectCast(ctrl, System.Web.UI.Control).EnableViewState = False
        ' Target _blank opens the web admin link in a new browser window or tab.
        DirectCast(ctrl, System.Web.UI.WebControls.HyperLink).Target = "_blank"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8243, 142, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As System.Web.UI.LiteralControl
        ' Closes the web admin row inside its placeholder.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8385, 76, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Wraps the full web admin row the way the owner placeholder does, so hiding it removes the
    ''' row as a unit.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderWebAdmin() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderWebAdmin = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ID = "PlaceHolderWebAdmin"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control54())
        parser.AddParsedSubObject(Me.__BuildControlLabelWebAdmin())
        parser.AddParsedSubObject(Me.__BuildControl__control55())
        parser.AddParsedSubObject(Me.__BuildControlHyperLinkWebAdmin())
        parser.AddParsedSubObject(Me.__BuildControl__control56())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7837, 649, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As System.Web.UI.LiteralControl
        ' Opens the status row. It is plain literal markup, so the row itself cannot be hidden.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8486, 92, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Caption for the status row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceStatus() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelServiceStatus = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelServiceStatus"
        DirectCast(ctrl, System.Web.UI.Control).EnableViewState = False
        ctrl.Text = "Status:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8578, 130, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As System.Web.UI.LiteralControl
        ' Ends the caption cell and opens the status value cell.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8708, 98, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Status value. View state stays on, so text set once is restored on postbacks that do not set
    ''' it again.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceStatusDisplay() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelServiceStatusDisplay = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Label"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelServiceStatusDisplay"
        ' The status type is named only by these two strings, so the compiler does not check them,
        ' and renaming that type has to be mirrored here by hand.
        ctrl.EnumAssembly = "SolneZa.SDK"
        ctrl.EnumType = "SolneZa.SDK.Resources.Objects.ServiceStatus"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8806, 180, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As System.Web.UI.LiteralControl
        ' Closes the status row before the server-side command row.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8986, 68, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As System.Web.UI.LiteralControl
        ' Whitespace that is the only content of the empty caption cell.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9140, 22, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Empty caption cell, so the Start, Restart and Stop buttons line up in the value column.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control62())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9118, 49, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As System.Web.UI.LiteralControl
        ' Indentation before the Start button.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9212, 26, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Start icon. Only its SkinID sets it apart from the Restart and Stop icons.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlImageStart() As SolneZa.SDK.Web.UI.Image
        Dim ctrl As SolneZa.SDK.Web.UI.Image = New SolneZa.SDK.Web.UI.Image()
        ImageStart = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "ImageStart"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "ImageStart"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9387, 71, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Start caption. Without a SkinID, ApplyStyleSheetSkin applies the default label skin, if the
    ''' theme defines one.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelStart() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelStart = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelStart"
        ctrl.Text = "Start"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9459, 81, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Start command button; its content is an icon followed by a caption.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonStart() As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonStart = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "LinkButton"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LinkButtonStart"
        ' CommandName is what sets Start apart from Restart and Stop, because all three call the
        ' same LinkButtonClick handler.
        DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).CommandName = "Start"
        ctrl.DisableOnSubmit = False
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' The icon and caption are child controls, so the link renders them in place of a Text
        ' value.
        parser.AddParsedSubObject(Me.__BuildControlImageStart())
        parser.AddParsedSubObject(Me.__BuildControlLabelStart())
        ' Removing before adding keeps LinkButtonClick attached exactly once. On this newly
        ' created button, the removal has nothing to remove.
        RemoveHandler DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).Click, AddressOf Me.LinkButtonClick
        AddHandler DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).Click, AddressOf Me.LinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9238, 326, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As System.Web.UI.LiteralControl
        ' Indentation before the Restart button.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9564, 26, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Restart icon, chosen by the "ImageRestart" skin.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlImage1() As SolneZa.SDK.Web.UI.Image
        Dim ctrl As SolneZa.SDK.Web.UI.Image = New SolneZa.SDK.Web.UI.Image()
        Image1 = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "ImageRestart"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "Image1"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9743, 69, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Restart caption, using the default label skin.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelRestart() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelRestart = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelRestart"
        ctrl.Text = "Restart"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9813, 85, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Restart command button, built the same way as Start.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonRestart() As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonRestart = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "LinkButton"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LinkButtonRestart"
        ' "Restart" is the value the shared handler receives through the button's CommandName.
        DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).CommandName = "Restart"
        ctrl.DisableOnSubmit = False
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControlImage1())
        parser.AddParsedSubObject(Me.__BuildControlLabelRestart())
        ' Same remove-then-add pattern as Start, so the handler is attached once.
        RemoveHandler DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).Click, AddressOf Me.LinkButtonClick
        AddHandler DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).Click, AddressOf Me.LinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9590, 332, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As System.Web.UI.LiteralControl
        ' Indentation before the Stop button.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9922, 26, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Stop icon, chosen by the "ImageStop" skin.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlImage2() As SolneZa.SDK.Web.UI.Image
        Dim ctrl As SolneZa.SDK.Web.UI.Image = New SolneZa.SDK.Web.UI.Image()
        Image2 = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "ImageStop"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "Image2"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10095, 66, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Stop caption, using the default label skin.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelStop() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelStop = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LabelStop"
        ctrl.Text = "Stop"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10162, 79, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Stop command button, built the same way as Start and Restart.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonStop() As SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As SolneZa.SDK.Web.UI.LinkButton = New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonStop = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "LinkButton"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "LinkButtonStop"
        ' "Stop" is the third command value handled by LinkButtonClick.
        DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).CommandName = "Stop"
        ctrl.DisableOnSubmit = False
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControlImage2())
        parser.AddParsedSubObject(Me.__BuildControlLabelStop())
        ' Same remove-then-add pattern, keeping a single subscription.
        RemoveHandler DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).Click, AddressOf Me.LinkButtonClick
        AddHandler DirectCast(ctrl, System.Web.UI.WebControls.LinkButton).Click, AddressOf Me.LinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9948, 317, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As System.Web.UI.LiteralControl
        ' Indentation before the command cell closes.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10265, 22, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Value cell that holds the three command buttons in the order Start, Restart, Stop, separated
    ''' by whitespace literals.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control64())
        parser.AddParsedSubObject(Me.__BuildControlLinkButtonStart())
        parser.AddParsedSubObject(Me.__BuildControl__control65())
        parser.AddParsedSubObject(Me.__BuildControlLinkButtonRestart())
        parser.AddParsedSubObject(Me.__BuildControl__control66())
        parser.AddParsedSubObject(Me.__BuildControlLinkButtonStop())
        parser.AddParsedSubObject(Me.__BuildControl__control67())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9189, 1103, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' The empty caption cell goes first and the command cell second, matching the two-column
    ''' layout.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control60(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        __ctrl.Add(Me.__BuildControl__control61())
        __ctrl.Add(Me.__BuildControl__control63())
    End Sub

    ''' <summary>
    ''' Server row with a field of its own, so the whole command row can be hidden as one.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceCommands() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        TRServiceCommands = ctrl
        ctrl.ID = "TRServiceCommands"
        Me.__BuildControl__control60(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9054, 1261, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As System.Web.UI.LiteralControl
        ' Indentation before the nested record control.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10315, 18, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Nested record information control, placed between the command row and the spacer row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRecordInformation1() As interface_base_usercontrols_recordinformation_ascx
        ' It is created with New rather than loaded by path. That is why InitializeAsUserControl
        ' is needed: it attaches the control to the page and runs its own tree building before it
        ' joins this tree.
        Dim ctrl As interface_base_usercontrols_recordinformation_ascx = New interface_base_usercontrols_recordinformation_ascx()
        RecordInformation1 = ctrl
        DirectCast(ctrl, System.Web.UI.UserControl).InitializeAsUserControl(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "RecordInformation1"
        ' Starts hidden, so it renders nothing until it is made visible.
        DirectCast(ctrl, System.Web.UI.Control).Visible = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10333, 102, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As System.Web.UI.LiteralControl
        ' Medium spacer row spanning both columns, placed before the save row.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_MediumVerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10435, 165, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As System.Web.UI.LiteralControl
        ' Indentation before the Save button.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10690, 26, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Save button. With view state off, its Text is still fixed by this builder, so it reads
    ''' "Save" on every request.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonSaveService() As SolneZa.SDK.Web.UI.Button
        Dim ctrl As SolneZa.SDK.Web.UI.Button = New SolneZa.SDK.Web.UI.Button()
        ButtonSaveService = ctrl
        ' SkinID is set before ApplyStyleSheetSkin, so the "SaveButton" skin is the one applied.
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "SaveButton"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "ButtonSaveService"
        DirectCast(ctrl, System.Web.UI.Control).EnableViewState = False
        DirectCast(ctrl, System.Web.UI.WebControls.Button).Text = "Save"
        ctrl.DefaultButton = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10716, 154, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As System.Web.UI.LiteralControl
        ' Indentation before the save cell closes.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10870, 22, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Single cell spanning both columns (ColSpan 2), so the Save button is centred across the full
    ''' table width.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        ctrl.ColSpan = 2
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control73())
        parser.AddParsedSubObject(Me.__BuildControlButtonSaveService())
        parser.AddParsedSubObject(Me.__BuildControl__control74())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10657, 240, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' The save row has just this one cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control71(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        __ctrl.Add(Me.__BuildControl__control72())
    End Sub

    ''' <summary>
    ''' Row with no ID and no field, hidden from the start. Because it is invisible, its cell and
    ''' the Save button inside it are not rendered unless this row's Visible is set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        ctrl.Visible = False
        Me.__BuildControl__control71(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10600, 320, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As System.Web.UI.LiteralControl
        ' Opens the message row, whose one cell spans both columns and combines centring with
        ' spacer styling.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""Centered SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10920, 126, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As System.Web.UI.LiteralControl
        ' Whitespace that is the only child of the message control.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11112, 26, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Message area. Its only child is whitespace, so it starts without any message text.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlMessage1() As SolneZa.SDK.Web.UI.Message
        Dim ctrl As SolneZa.SDK.Web.UI.Message = New SolneZa.SDK.Web.UI.Message()
        Message1 = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Message"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "Message1"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control76())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11046, 113, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control77() As System.Web.UI.LiteralControl
        ' Closes the message row, then the table, then the container div opened by
        ' __BuildControl__control25, in that order.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "                </div>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11159, 110, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Panel that holds the whole information table of the first tab.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelServiceInfo() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As SolneZa.SDK.Web.UI.Panel = New SolneZa.SDK.Web.UI.Panel()
        PanelServiceInfo = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Panel"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "PanelServiceInfo"
        ' Children are added in markup order and render in that order, so literal fragments and
        ' server rows interleave into one table. For example, TRTSDNS renders its own <tr> between
        ' the unique id row and the connection info row.
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control25())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolderOwnerInfo())
        parser.AddParsedSubObject(Me.__BuildControl__control29())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolderUniqueId())
        parser.AddParsedSubObject(Me.__BuildControl__control33())
        parser.AddParsedSubObject(Me.__BuildControlTRTSDNS())
        parser.AddParsedSubObject(Me.__BuildControl__control50())
        parser.AddParsedSubObject(Me.__BuildControlLabelConnectionInfo())
        parser.AddParsedSubObject(Me.__BuildControl__control51())
        parser.AddParsedSubObject(Me.__BuildControlLabelConnectionInfoDisplay())
        parser.AddParsedSubObject(Me.__BuildControl__control52())
        parser.AddParsedSubObject(Me.__BuildControlHyperLinkConnectionInfoDisplay())
        parser.AddParsedSubObject(Me.__BuildControl__control53())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolderWebAdmin())
        parser.AddParsedSubObject(Me.__BuildControl__control57())
        parser.AddParsedSubObject(Me.__BuildControlLabelServiceStatus())
        parser.AddParsedSubObject(Me.__BuildControl__control58())
        parser.AddParsedSubObject(Me.__BuildControlLabelServiceStatusDisplay())
        parser.AddParsedSubObject(Me.__BuildControl__control59())
        parser.AddParsedSubObject(Me.__BuildControlTRServiceCommands())
        parser.AddParsedSubObject(Me.__BuildControl__control68())
        parser.AddParsedSubObject(Me.__BuildControlRecordInformation1())
        parser.AddParsedSubObject(Me.__BuildControl__control69())
        parser.AddParsedSubObject(Me.__BuildControl__control70())
        parser.AddParsedSubObject(Me.__BuildControl__control75())
        parser.AddParsedSubObject(Me.__BuildControlMessage1())
        parser.AddParsedSubObject(Me.__BuildControl__control77())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2733, 8555, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As System.Web.UI.LiteralControl
        ' Indentation before the first page view closes.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11288, 10, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' First page view, the target of TabServiceInfo.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewServiceInfo() As Telerik.Web.UI.RadPageView
        Dim ctrl As Telerik.Web.UI.RadPageView = New Telerik.Web.UI.RadPageView()
        PageViewServiceInfo = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        ' This ID is the string TabServiceInfo's PageViewID points to; both must change together.
        DirectCast(ctrl, System.Web.UI.Control).ID = "PageViewServiceInfo"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control24())
        parser.AddParsedSubObject(Me.__BuildControlPanelServiceInfo())
        parser.AddParsedSubObject(Me.__BuildControl__control78())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2658, 8662, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As System.Web.UI.LiteralControl
        ' Whitespace between the two page views.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11320, 10, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As System.Web.UI.LiteralControl
        ' Indentation before PanelActions inside the second page view.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11394, 18, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As System.Web.UI.LiteralControl
        ' Opens the actions table with a spacer row. __BuildControl__control82 closes it.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11478, 285, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Built with no children, so the actions page starts as a table with only its two spacer rows.
    ''' Anything shown there has to be added to this placeholder at run time.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderActions() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderActions = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ID = "PlaceHolderActions"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11763, 65, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As System.Web.UI.LiteralControl
        ' Adds the closing spacer row and ends the actions table.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11828, 221, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Panel that holds the actions table of the second tab.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelActions() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As SolneZa.SDK.Web.UI.Panel = New SolneZa.SDK.Web.UI.Panel()
        PanelActions = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Panel"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "PanelActions"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control81())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolderActions())
        parser.AddParsedSubObject(Me.__BuildControl__control82())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11412, 656, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As System.Web.UI.LiteralControl
        ' Indentation before the second page view closes.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12068, 10, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Second page view, the target of TabServiceActions.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewServiceActions() As Telerik.Web.UI.RadPageView
        Dim ctrl As Telerik.Web.UI.RadPageView = New Telerik.Web.UI.RadPageView()
        PageViewServiceActions = ctrl
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        ' This ID is the string TabServiceActions's PageViewID points to; both must change
        ' together.
        DirectCast(ctrl, System.Web.UI.Control).ID = "PageViewServiceActions"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControl__control80())
        parser.AddParsedSubObject(Me.__BuildControlPanelActions())
        parser.AddParsedSubObject(Me.__BuildControl__control83())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11330, 770, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As System.Web.UI.LiteralControl
        ' Indentation before the multipage closes.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12100, 6, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Multipage named by the tab strip's MultiPageID and by all five AJAX settings.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageServiceHome() As Telerik.Web.UI.RadMultiPage
        Dim ctrl As Telerik.Web.UI.RadMultiPage = New Telerik.Web.UI.RadMultiPage()
        RadMultiPageServiceHome = ctrl
        ' SkinID is set before ApplyStyleSheetSkin, so the "RadMultiPage" skin is the one applied.
        DirectCast(ctrl, Telerik.Web.UI.RadWebControl).SkinID = "RadMultiPage"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "RadMultiPageServiceHome"
        ' Index 0 selects the Service Information page view, matching the tab strip's own
        ' SelectedIndex of 0.
        ctrl.SelectedIndex = 0
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' Page views are added in tab order, Service Information and then Actions, so tab indexes
        ' and page view indexes line up.
        parser.AddParsedSubObject(Me.__BuildControl__control23())
        parser.AddParsedSubObject(Me.__BuildControlPageViewServiceInfo())
        parser.AddParsedSubObject(Me.__BuildControl__control79())
        parser.AddParsedSubObject(Me.__BuildControlPageViewServiceActions())
        parser.AddParsedSubObject(Me.__BuildControl__control84())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2542, 9587, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control85() As System.Web.UI.LiteralControl
        ' Line break after the multipage, inside the container panel.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12129, 2, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Outer panel that holds the tab strip and the multipage.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim ctrl As SolneZa.SDK.Web.UI.Panel = New SolneZa.SDK.Web.UI.Panel()
        PanelContainer = ctrl
        DirectCast(ctrl, System.Web.UI.WebControls.WebControl).SkinID = "Panel"
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        DirectCast(ctrl, System.Web.UI.Control).ID = "PanelContainer"
        ctrl.IsHeaderContainer = True
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' Builds the strip inside its BottomBorder div, then the multipage, so the tabs render
        ' above the pages.
        parser.AddParsedSubObject(Me.__BuildControl__control20())
        parser.AddParsedSubObject(Me.__BuildControlRadTabStripTeamSpeakServiceHome())
        parser.AddParsedSubObject(Me.__BuildControl__control22())
        parser.AddParsedSubObject(Me.__BuildControlRadMultiPageServiceHome())
        parser.AddParsedSubObject(Me.__BuildControl__control85())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1844, 10306, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control86() As System.Web.UI.LiteralControl
        ' Trailing line break after the container panel.
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12150, 2, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills this control itself with its top-level children.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_teamspeakserviceinformation_ascx)
        ' DynamicTabsTabStrip names the tab strip by the same string used for its ID and its AJAX
        ' setting, so all three must be changed together.
        DirectCast(__ctrl, SolneZa.SDK.Web.UI.UserControl).DynamicTabsType = "TeamSpeakServiceInformation"
        DirectCast(__ctrl, SolneZa.SDK.Web.UI.UserControl).DynamicTabsTabStrip = "RadTabStripTeamSpeakServiceHome"
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Top-level children in render order: the AJAX proxy first, then a line break, the
        ' container, and a closing line break.
        parser.AddParsedSubObject(Me.__BuildControlRadAjaxManagerProxy1())
        parser.AddParsedSubObject(Me.__BuildControl__control19())
        parser.AddParsedSubObject(Me.__BuildControlPanelContainer())
        parser.AddParsedSubObject(Me.__BuildControl__control86())
    End Sub

    ''' <summary>
    ''' Runs the base initialization first and then builds the full tree into this control. Every
    ''' field set by the builders is therefore populated before later lifecycle stages such as Init
    ''' and Load.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
