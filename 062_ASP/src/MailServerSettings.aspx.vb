' Builds the server-side control tree for a mail server settings page, which is shown inside a
' master page and has two tabs: one for SMTP connection and sender details, one for sending a test
' message. Each builder function creates one control or one block of literal markup, sets it up,
' stores it in the matching member of the inherited base page, and returns it to a parent builder,
' which adds its children in render order. FrameworkInitialize is the entry point: it sets
' page-level options, registers the content template that builds everything below the master
' page's placeholder, and attaches file dependencies that are computed once per type. Every
' builder also reports its control to an optional tracing helper, which is found by reflection and
' does nothing when its assembly is absent.
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Mail

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Partial Public Class interface_base_mailserversettings_aspx
    Inherits Global.Web.Base.MailServerSettings
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

    ''' <summary>
    ''' Shared across all instances in the application domain, so the dependency list below is built
    ''' only by the first page instance constructed and reused by every later request.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Holds the wrapped dependency list from GetWrappedFileDependencies; FrameworkInitialize
    ''' attaches it to each instance, so it must be set before the first FrameworkInitialize call,
    ''' which the constructor guarantees.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Resolved once, when the type is first used; it stays Nothing when the tracing assembly or
    ''' its method can't be found, and every trace call then becomes a no-op.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()> _
    Public Sub New()
        ' The application-relative path that the page reports for itself; it matches the first
        ' entry of the dependency list below.
        Me.AppRelativeVirtualPath = "~/Interface/Base/MailServerSettings.aspx"
        ' The flag is checked and set without a lock, so two first requests racing here may each
        ' build the list; both produce the same contents and the last assignment wins.
        If Not interface_base_mailserversettings_aspx.__initialized Then
            ' In Visual Basic, New String(4) declares an upper bound of 4, giving five slots,
            ' indexes 0 through 4, one for each file filled below.
            Dim dependencies As String() = New String(4) {}
            dependencies(0) = "~/Interface/Base/MailServerSettings.aspx"
            ' The master page is listed as a dependency because the content template targets its
            ' placeholder; changing the master invalidates this page as well.
            dependencies(1) = "~/App_Themes_Code/Default/Main.master"
            dependencies(2) = "~/Interface/Base/UserControls/SessionInformation.ascx"
            dependencies(3) = "~/Interface/Base/UserControls/RecordInformation.ascx"
            dependencies(4) = "~/Interface/Base/UserControls/TabToolBar.ascx"
            ' The array is wrapped once and cached; any file added here must also be given a slot
            ' by raising the array bound above.
            interface_base_mailserversettings_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            interface_base_mailserversettings_aspx.__initialized = True
        End If
        ' ScriptTimeout is in seconds, so 30000000 allows a request to run for about 347 days; it
        ' is set on every instance, unlike the shared dependency list.
        Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False turns off automatic wiring of handlers by naming convention, so methods
    ''' named like Page_Load run only if they are attached with Handles or AddHandler.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Builds the leading line break and indent of the content area, the first child added to the
    ''' placeholder's container.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
        ' Only the top-level pieces of the content template point their TemplateControl at this
        ' page; without it they would resolve against the master page they are placed in.
        __ctrl.TemplateControl = Me
        ' In this file, literal blocks pass True as the last element and server controls pass
        ' False; the two numbers are passed through unchanged and matter only to the tracing
        ' helper.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 542, 6, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Looks the helper type up by its assembly-qualified name; with throwOnError False a missing
    ''' assembly gives Nothing instead of an exception, and a missing method name also gives Nothing
    ''' from GetMethod.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            ' Returns the public method with the given name, or Nothing if the type has none,
            ' which SetTraceData treats the same as a missing type.
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Every builder calls this; when the helper method wasn't found at type load it returns at
    ''' once, so tracing never affects how the page renders.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If interface_base_mailserversettings_aspx.__PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' Invoked with a Nothing target, which works only because the helper method is static;
            ' the argument array must match its parameter list or Invoke throws.
            interface_base_mailserversettings_aspx.__PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Opens the div that wraps the tab strip and toolbar; the matching close is inside the literal
    ''' built by __BuildControl__control6.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        <div>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 641, 29, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the first tab; storing it in the base member before setting properties lets the base
    ''' page's code reach this exact instance.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTabMailSettings() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As Global.Telerik.Web.UI.RadTab = New Global.Telerik.Web.UI.RadTab()
        Me.TabMailSettings = __ctrl
        ' No SkinID is set, so the theme's default skin for the tab type is applied; the
        ' properties set after it override any values the skin supplies.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Mail Settings"
        ' This must equal the ID of the page view built in __BuildControlPageViewMailSettings, or
        ' selecting the tab shows no matching view.
        __ctrl.PageViewID = "PageViewMailSettings"
        ' The tab's ID is written as a markup attribute through IAttributeAccessor instead of
        ' being assigned as a property.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabMailSettings")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 876, 171, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the second tab, paired with the test page view through its PageViewID in the same
    ''' way as the settings tab.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTabMailTest() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As Global.Telerik.Web.UI.RadTab = New Global.Telerik.Web.UI.RadTab()
        Me.TabMailTest = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Test"
        __ctrl.PageViewID = "PageViewMailTest"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabMailTest")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1069, 129, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Tabs are added in the order they appear, so index 0 is the settings tab and index 1 the test
    ''' tab; the strip's SelectedIndex of 0 depends on this order.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        Dim tabSettings As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabMailSettings()
        __ctrl.Add(tabSettings)
        Dim tabTest As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabMailTest()
        __ctrl.Add(tabTest)
    End Sub

    ''' <summary>
    ''' Creates the tab strip and links it to the multi-page by ID, so clicking a tab switches the
    ''' visible page view.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadTabStripMailSettings() As Global.Telerik.Web.UI.RadTabStrip
        Dim __ctrl As Global.Telerik.Web.UI.RadTabStrip = New Global.Telerik.Web.UI.RadTabStrip()
        Me.RadTabStripMailSettings = __ctrl
        ' SkinID has to be set before ApplyStyleSheetSkin, because the skin is looked up by that
        ' ID when it is applied.
        __ctrl.SkinID = "RadTabStrip"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RadTabStripMailSettings"
        ' Must match the ID given to the multi-page in __BuildControlRadMultiPageMailSettings.
        __ctrl.MultiPageID = "RadMultiPageMailSettings"
        ' Kept in step with the multi-page's SelectedIndex of 0 and the settings view's Selected
        ' flag, so the first tab and its view start out together.
        __ctrl.SelectedIndex = 0
        ' Tabs are filled into the strip's own collection before it is traced and returned to
        ' PanelContainer.
        Me.__BuildControl__control4(__ctrl.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 670, 589, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1259, 14, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the tab toolbar user control directly rather than loading it from its path.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim __ctrl As interface_base_usercontrols_tabtoolbar_ascx = New interface_base_usercontrols_tabtoolbar_ascx()
        ' The member in the base page is typed as the toolbar's base class, so the concrete
        ' control is cast to fit that field.
        Me.TabToolBar1 = CType(__ctrl, Global.Web.Base.TabToolBar)
        ' A user control created in code rather than by the page parser needs this call to be
        ' attached to the page before it takes part in the page life cycle.
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1273, 50, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        ' Closes the tab strip div and opens the div holding the multi-page, whose close comes
        ' from __BuildControl__control43.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div style=""display:block;"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1323, 64, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
        ' Indentation before the first page view; as the multi-page's first child it renders ahead
        ' of both views.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1507, 14, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
        ' Opens the settings table and its top spacer row; the table stays open across several
        ' builders and is closed by __BuildControl__control34.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1637, 261, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' The empty name cell of the use-default row, so the checkbox lines up under the value column.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1962, 27, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the use-default checkbox that sits in its own server-side row above the placeholder
    ''' of detailed settings.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxUseDefault() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxUseDefault = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "CheckBoxUseDefault"
        __ctrl.Text = "Use default configuration"
        ' AutoPostBack makes every toggle submit the form immediately, so the server can react
        ' before the user presses any button.
        __ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2038, 115, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the value cell and places the checkbox inside it; the cell class matches the
    ''' FieldValue column used by the other rows.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim checkBox As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxUseDefault()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' AddParsedSubObject attaches the checkbox as the cell's child, so it renders inside the
        ' td and not after it.
        __parser.AddParsedSubObject(checkBox)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2015, 143, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the name cell first and the value cell second; the order of these two calls sets the
    ''' order of the columns.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control10()
        __ctrl.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control11()
        __ctrl.Add(valueCell)
    End Sub

    ''' <summary>
    ''' A server-side table row with an ID, so the whole use-default row can be shown or hidden from
    ''' code as a single unit.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTRUseDefaults() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRUseDefaults = __ctrl
        __ctrl.ID = "TRUseDefaults"
        ' Cells are added through the row's Cells collection before the row is returned and
        ' inserted into the settings view.
        Me.__BuildControl__control9(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1898, 287, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
        ' A bare line break between the use-default row and the placeholder of detailed settings.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2185, 2, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
        ' Opens the first row inside the placeholder, with an empty name cell and an open value
        ' cell; __BuildControl__control14 closes it.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName""></td>" & vbCrLf & "                        <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2251, 128, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the send-from-master checkbox, which has no AutoPostBack and so is only read when
    ''' another control submits the form.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxSendFromMaster() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxSendFromMaster = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "CheckBoxSendFromMaster"
        __ctrl.Text = "Send mail from master"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2379, 95, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
        ' Closes the send-from-master row and opens the send-method row; each row in this table is
        ' split across two literals this way.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2474, 136, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the send-method row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelSendMethod() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelSendMethod = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "LabelSendMethod"
        ' The caption is fixed on every request, so view state is turned off; text changed from
        ' code would have to be set again on each postback.
        __ctrl.EnableViewState = False
        __ctrl.Text = "Send Method:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2610, 165, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2775, 110, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the SMTP option, which starts out selected.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonSmtp() As SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton = New SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonSmtp = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RadioButtonSmtp"
        __ctrl.Text = "SMTP"
        ' Both radio buttons share this group name, so the browser allows only one of them to be
        ' checked at a time.
        __ctrl.GroupName = "SendMethod"
        ' SMTP is the preset choice, so a fresh form always has a send method chosen even though
        ' the HTTP option is never shown.
        __ctrl.Checked = True
        __ctrl.ToolTip = "Mail is sent using the SMTP protocol."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2885, 193, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the HTTP option in the same group as SMTP.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonHttp() As SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl As SolneZa.SDK.Web.UI.RadioButton = New SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonHttp = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RadioButtonHttp"
        __ctrl.Text = "HTTP"
        __ctrl.GroupName = "SendMethod"
        ' Disabled and also hidden below, so it is not rendered and cannot be chosen; SMTP is the
        ' only option a user can see.
        __ctrl.Enabled = False
        __ctrl.ToolTip = "Mail is sent using the HTTP protocol. (Hotmail)"
        ' With Visible False the control produces no markup at all, not just hidden markup.
        __ctrl.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3078, 224, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
        ' Closes the send-method row and opens the TLS mode row.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3302, 162, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the SSL/TLS mode row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelTlsMode() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelTlsMode = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "LabelTlsMode"
        __ctrl.EnableViewState = False
        __ctrl.Text = "SSL/TLS Mode:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3464, 194, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3658, 110, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the TLS mode drop-down; no items are added here, so its choices come from the
    ''' control's handling of the two enum properties below.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlDropDownListTlsMode() As SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListTlsMode = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "DropDownListTlsMode"
        ' Both strings are resolved by name at runtime, so renaming or moving the enum type leaves
        ' them stale without any build error.
        __ctrl.EnumAssembly = "SolneZa.SDK"
        __ctrl.EnumType = "SolneZa.SDK.Resources.Mail.SecureSmtpMode"
        ' The tooltip contains HTML tags, so how it looks depends on whether the SDK control
        ' renders them as markup or as text.
        __ctrl.ToolTip = "Disable or configure the SMTP client's SSL mode.<br/><font color=""#FF0000"">Only enable if the SMTP server supports this feature. </font><br/><b>Explicit:</b> The SMTP client needs to issue a specific command to begin the SSL negotiation.<br/><b>Disabled:</b> No SSL security. All communication will be in plaintext mode."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3768, 651, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As System.Web.UI.LiteralControl
        ' Closes the TLS mode row and opens the server row.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4419, 162, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the server row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelMailServer() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelMailServer = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "LabelMailServer"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Server:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4581, 160, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4741, 110, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the server name text box; it is the target of the required-field validator built
    ''' next, which refers to it by this ID.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxMailServer() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxMailServer = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "TextBoxMailServer"
        __ctrl.ToolTip = "The server used to send mail."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4851, 136, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
        ' Opens the validator div under the server text box, closed at the start of
        ' __BuildControl__control21.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4987, 57, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Requires a server name whenever the SmtpSettings group is validated; ButtonTest validates a
    ''' different group, so an empty server does not block a test send.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlRequiredFieldValidatorMailServer() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim __ctrl As SolneZa.SDK.Web.UI.RequiredFieldValidator = New SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorMailServer = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RequiredFieldValidatorMailServer"
        ' Dynamic display takes up no space on the page until the validator fails.
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ' Matches by ID, so this string must equal the text box ID set in
        ' __BuildControlTextBoxMailServer.
        __ctrl.ControlToValidate = "TextBoxMailServer"
        __ctrl.ValidationGroup = "SmtpSettings"
        __ctrl.ErrorMessage = "The mail server's IP or hostname is required."
        ' On failure, focus moves to the server text box so the user lands on the empty field.
        __ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5044, 261, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control21() As System.Web.UI.LiteralControl
        ' Closes the validator div and the server row, then opens the port row.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5305, 168, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the port row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelMailServerPort() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelMailServerPort = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "LabelMailServerPort"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Port:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5473, 162, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control22() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5635, 110, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Allows the numeric box to round an entered value to the decimal places of its number format
    ''' rather than rejecting it.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control23(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    ''' <summary>
    ''' Creates the numeric port box; its skin is applied first, so values set afterward here
    ''' override the skin.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxPort() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxPort = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "NumericTextBoxPort"
        __ctrl.ToolTip = "The mail server's port. The default SMTP port is 25."
        ' The number format is configured in place through the control's own NumberFormat object,
        ' not replaced.
        Me.__BuildControl__control23(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5745, 286, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control24() As System.Web.UI.LiteralControl
        ' Closes the port row and opens the user row.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6031, 162, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the user row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelUserName() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelUserName = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "LabelUserName"
        __ctrl.EnableViewState = False
        __ctrl.Text = "User:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6193, 156, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control25() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6349, 110, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the user name text box; it has no validator, so an empty value passes both
    ''' validation groups.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxUserName() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxUserName = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "TextBoxUserName"
        __ctrl.ToolTip = "If the mail server requires authentication, enter the user name."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6459, 169, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control26() As System.Web.UI.LiteralControl
        ' Closes the user row and opens the password row.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6628, 162, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the password row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelPassword() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelPassword = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "LabelPassword"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Password:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6790, 160, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6950, 110, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the password text box, also without a validator, so a blank password is accepted.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxPassword() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxPassword = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "TextBoxPassword"
        ' Password mode masks typing in the browser; if this control keeps the standard TextBox
        ' behaviour, the value is not written back into the page after a postback and the box
        ' comes back empty.
        __ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
        __ctrl.ToolTip = "If the mail server requires authentication, enter the password."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7060, 188, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control28() As System.Web.UI.LiteralControl
        ' Closes the password row and opens the default sender address row.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7248, 162, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the default sender address row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelFromEmail() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelFromEmail = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "LabelFromEmail"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Default ""From"" Email:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7410, 183, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7593, 110, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the sender address box, which two validators of the SmtpSettings group check in
    ''' turn.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxFromEmail() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxFromEmail = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "TextBoxFromEmail"
        __ctrl.ToolTip = "The email shown in the 'from' mail header. On some mail servers the email used to authenticate must be the same as the 'from' email."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7703, 238, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control30() As System.Web.UI.LiteralControl
        ' Opens the div that holds both sender address validators, closed by
        ' __BuildControl__control31.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7941, 57, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Checks the sender address format; a regular expression validator passes an empty field,
    ''' which is why a separate required-field validator follows.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlRegularExpressionValidatorFromEmailValid() As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Dim __ctrl As SolneZa.SDK.Web.UI.RegularExpressionValidator = New SolneZa.SDK.Web.UI.RegularExpressionValidator()
        Me.RegularExpressionValidatorFromEmailValid = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RegularExpressionValidatorFromEmailValid"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ErrorMessage = "The e-mail address is not valid."
        __ctrl.ValidationExpression = "^[\w\.\-\+]+@[a-zA-Z0-9\-]+(\.[a-zA-Z0-9\-]{1,})*(\.[a-zA-Z]{2,10}){1,2}$"
        __ctrl.ControlToValidate = "TextBoxFromEmail"
        __ctrl.ValidationGroup = "SmtpSettings"
        __ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7998, 355, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Rejects an empty sender address; together with the previous validator, the field must be
    ''' both filled and well formed.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlRequiredFieldValidatorFromEmailRequired() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim __ctrl As SolneZa.SDK.Web.UI.RequiredFieldValidator = New SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorFromEmailRequired = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RequiredFieldValidatorFromEmailRequired"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ControlToValidate = "TextBoxFromEmail"
        __ctrl.ValidationGroup = "SmtpSettings"
        __ctrl.ErrorMessage = "An e-mail address is required."
        __ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8387, 252, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control31() As System.Web.UI.LiteralControl
        ' Closes the validator div and the last row inside the placeholder; the placeholder's
        ' content ends here.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8639, 66, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Groups every row from send-from-master through the default sender address, so hiding the
    ''' placeholder hides all of those rows while leaving the use-default row and the sender name
    ''' row visible.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderDefaults() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As SolneZa.SDK.Web.UI.PlaceHolder = New SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderDefaults = __ctrl
        __ctrl.ID = "PlaceHolderDefaults"
        ' The first literal is built before the parser accessor is taken, then added; the calls
        ' after it add the remaining children strictly in render order.
        Dim firstLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control13()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' AddParsedSubObject appends to the child list, so moving any of these calls moves that
        ' markup; each literal opens or closes a row around the control that follows it.
        __parser.AddParsedSubObject(firstLiteral)
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxSendFromMaster())
        __parser.AddParsedSubObject(Me.__BuildControl__control14())
        __parser.AddParsedSubObject(Me.__BuildControlLabelSendMethod())
        __parser.AddParsedSubObject(Me.__BuildControl__control15())
        __parser.AddParsedSubObject(Me.__BuildControlRadioButtonSmtp())
        __parser.AddParsedSubObject(Me.__BuildControlRadioButtonHttp())
        __parser.AddParsedSubObject(Me.__BuildControl__control16())
        __parser.AddParsedSubObject(Me.__BuildControlLabelTlsMode())
        __parser.AddParsedSubObject(Me.__BuildControl__control17())
        __parser.AddParsedSubObject(Me.__BuildControlDropDownListTlsMode())
        __parser.AddParsedSubObject(Me.__BuildControl__control18())
        __parser.AddParsedSubObject(Me.__BuildControlLabelMailServer())
        __parser.AddParsedSubObject(Me.__BuildControl__control19())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxMailServer())
        __parser.AddParsedSubObject(Me.__BuildControl__control20())
        __parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorMailServer())
        __parser.AddParsedSubObject(Me.__BuildControl__control21())
        __parser.AddParsedSubObject(Me.__BuildControlLabelMailServerPort())
        __parser.AddParsedSubObject(Me.__BuildControl__control22())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxPort())
        __parser.AddParsedSubObject(Me.__BuildControl__control24())
        __parser.AddParsedSubObject(Me.__BuildControlLabelUserName())
        __parser.AddParsedSubObject(Me.__BuildControl__control25())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxUserName())
        __parser.AddParsedSubObject(Me.__BuildControl__control26())
        __parser.AddParsedSubObject(Me.__BuildControlLabelPassword())
        __parser.AddParsedSubObject(Me.__BuildControl__control27())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxPassword())
        __parser.AddParsedSubObject(Me.__BuildControl__control28())
        __parser.AddParsedSubObject(Me.__BuildControlLabelFromEmail())
        __parser.AddParsedSubObject(Me.__BuildControl__control29())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxFromEmail())
        __parser.AddParsedSubObject(Me.__BuildControl__control30())
        __parser.AddParsedSubObject(Me.__BuildControlRegularExpressionValidatorFromEmailValid())
        __parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorFromEmailRequired())
        __parser.AddParsedSubObject(Me.__BuildControl__control31())
        ' Traced only after all of its children have been added.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2187, 6543, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control32() As System.Web.UI.LiteralControl
        ' Opens the sender name row, which sits outside the placeholder and therefore stays
        ' visible when the placeholder is hidden.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8730, 104, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the sender name row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelFromName() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.LabelFromName = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "LabelFromName"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Default ""From"" Name:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8834, 181, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control33() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9015, 110, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the sender name text box, which has no validator, so the name may be left empty.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxFromName() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxFromName = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "TextBoxFromName"
        __ctrl.ToolTip = "The name shown in the 'from' mail header."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9125, 146, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control34() As System.Web.UI.LiteralControl
        ' Closes the sender name row, adds the bottom spacer row and closes the table opened by
        ' __BuildControl__control8.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9271, 255, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the settings page view and fills it with the settings table, its use-default row,
    ''' the placeholder and the sender name row.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewMailSettings() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewMailSettings = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "PageViewMailSettings"
        ' Starts as the shown view, in step with index 0 on both the tab strip and the multi-page.
        __ctrl.Selected = True
        Dim firstLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control8()
        ' The children below are added in render order; the table markup is valid only if the
        ' opening literal comes first and __BuildControl__control34 comes last.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(firstLiteral)
        __parser.AddParsedSubObject(Me.__BuildControlTRUseDefaults())
        __parser.AddParsedSubObject(Me.__BuildControl__control12())
        __parser.AddParsedSubObject(Me.__BuildControlPlaceHolderDefaults())
        __parser.AddParsedSubObject(Me.__BuildControl__control32())
        __parser.AddParsedSubObject(Me.__BuildControlLabelFromName())
        __parser.AddParsedSubObject(Me.__BuildControl__control33())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxFromName())
        __parser.AddParsedSubObject(Me.__BuildControl__control34())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1521, 8027, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control35() As System.Web.UI.LiteralControl
        ' Whitespace between the two page views inside the multi-page.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9548, 14, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control36() As System.Web.UI.LiteralControl
        ' Opens the test table, its spacer row and the name cell of its only data row.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9641, 343, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the test address field.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabel1() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        Me.Label1 = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Label1"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Send Test To:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9984, 157, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control37() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10141, 110, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the test address box checked by the two TestSettings validators.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxSendTestTo() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As SolneZa.SDK.Web.UI.TextBox = New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxSendTestTo = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "TextBoxSendTestTo"
        __ctrl.ToolTip = "Enter the email account where a test message will be sent."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10251, 165, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control38() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10416, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the send button for the test tab.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlButtonTest() As SolneZa.SDK.Web.UI.Button
        Dim __ctrl As SolneZa.SDK.Web.UI.Button = New SolneZa.SDK.Web.UI.Button()
        Me.ButtonTest = __ctrl
        __ctrl.SkinID = "NormalButton"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "ButtonTest"
        __ctrl.Text = "Send"
        ' Validates only the TestSettings group, so clicking Send checks the test address and not
        ' the server, port or sender fields.
        __ctrl.ValidationGroup = "TestSettings"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10446, 117, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control39() As System.Web.UI.LiteralControl
        ' Opens the div holding the two test address validators.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10563, 53, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Uses the same address pattern as the sender address check; an empty test address passes here
    ''' and is caught by the required-field validator.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlRegularExpressionValidatorTestEmailValid() As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Dim __ctrl As SolneZa.SDK.Web.UI.RegularExpressionValidator = New SolneZa.SDK.Web.UI.RegularExpressionValidator()
        Me.RegularExpressionValidatorTestEmailValid = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RegularExpressionValidatorTestEmailValid"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ErrorMessage = "The e-mail address is not valid."
        __ctrl.ValidationExpression = "^[\w\.\-\+]+@[a-zA-Z0-9\-]+(\.[a-zA-Z0-9\-]{1,})*(\.[a-zA-Z]{2,10}){1,2}$"
        __ctrl.ControlToValidate = "TextBoxSendTestTo"
        __ctrl.ValidationGroup = "TestSettings"
        __ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10616, 357, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control40() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10973, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Rejects an empty test address, so together with the pattern check the button posts only with
    ''' a filled, well-formed address.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlRequiredFieldValidatorTestEmailRequired() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim __ctrl As SolneZa.SDK.Web.UI.RequiredFieldValidator = New SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorTestEmailRequired = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RequiredFieldValidatorTestEmailRequired"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ControlToValidate = "TextBoxSendTestTo"
        __ctrl.ValidationGroup = "TestSettings"
        __ctrl.ErrorMessage = "An e-mail address is required."
        __ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11003, 253, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control41() As System.Web.UI.LiteralControl
        ' Closes the validator div, the test row and the test table.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11256, 104, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the test page view; it has no Selected flag, so it starts hidden behind the settings
    ''' view.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewMailTest() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewMailTest = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "PageViewMailTest"
        Dim firstLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control36()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' Children are added in render order, with the opening table literal first and the closing
        ' literal last.
        __parser.AddParsedSubObject(firstLiteral)
        __parser.AddParsedSubObject(Me.__BuildControlLabel1())
        __parser.AddParsedSubObject(Me.__BuildControl__control37())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxSendTestTo())
        __parser.AddParsedSubObject(Me.__BuildControl__control38())
        __parser.AddParsedSubObject(Me.__BuildControlButtonTest())
        __parser.AddParsedSubObject(Me.__BuildControl__control39())
        __parser.AddParsedSubObject(Me.__BuildControlRegularExpressionValidatorTestEmailValid())
        __parser.AddParsedSubObject(Me.__BuildControl__control40())
        __parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorTestEmailRequired())
        __parser.AddParsedSubObject(Me.__BuildControl__control41())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9562, 1820, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control42() As System.Web.UI.LiteralControl
        ' Trailing indentation after the test page view, the multi-page's last child.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11382, 10, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the multi-page holding both views; its ID is what the tab strip names in
    ''' MultiPageID.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadMultiPageMailSettings() As Global.Telerik.Web.UI.RadMultiPage
        Dim __ctrl As Global.Telerik.Web.UI.RadMultiPage = New Global.Telerik.Web.UI.RadMultiPage()
        Me.RadMultiPageMailSettings = __ctrl
        __ctrl.SkinID = "RadMultiPage"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RadMultiPageMailSettings"
        ' Shows the first view, the settings view, at the start; its children's order fixes which
        ' view is index 0.
        __ctrl.SelectedIndex = 0
        ' Views are added after the leading literal, settings first and test second, matching the
        ' tab order built in __BuildControl__control4.
        Dim firstLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control7()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(firstLiteral)
        __parser.AddParsedSubObject(Me.__BuildControlPageViewMailSettings())
        __parser.AddParsedSubObject(Me.__BuildControl__control35())
        __parser.AddParsedSubObject(Me.__BuildControlPageViewMailTest())
        __parser.AddParsedSubObject(Me.__BuildControl__control42())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1387, 10028, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control43() As System.Web.UI.LiteralControl
        ' Closes the div that __BuildControl__control6 opened around the multi-page.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11415, 22, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the outer panel that holds the tab strip, the toolbar and the multi-page, in that
    ''' order.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As SolneZa.SDK.Web.UI.Panel = New SolneZa.SDK.Web.UI.Panel()
        Me.PanelContainer = __ctrl
        ' The panel is a top-level child of the content template, so it is tied to this page
        ' rather than to the master page.
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "Panel"
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "PanelContainer"
        __ctrl.IsHeaderContainer = True
        Dim firstLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control3()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(firstLiteral)
        ' The tab strip is added before the toolbar and the multi-page, so it renders above both.
        __parser.AddParsedSubObject(Me.__BuildControlRadTabStripMailSettings())
        __parser.AddParsedSubObject(Me.__BuildControl__control5())
        __parser.AddParsedSubObject(Me.__BuildControlTabToolBar1())
        __parser.AddParsedSubObject(Me.__BuildControl__control6())
        __parser.AddParsedSubObject(Me.__BuildControlRadMultiPageMailSettings())
        __parser.AddParsedSubObject(Me.__BuildControl__control43())
        ' Traced after all of its children have been added, like every other container in this
        ' file.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 548, 10908, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control44() As System.Web.UI.LiteralControl
        ' Final line break of the content area; like the other top-level pieces, its
        ' TemplateControl is set to this page.
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf)
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11456, 2, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Called by the master page when it fills ContentPlaceHolderMain; the container it receives
    ''' gets a leading literal, the panel and a trailing literal.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        ' The leading literal is built first and added first, so it renders before the panel.
        Dim firstLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(firstLiteral)
        __parser.AddParsedSubObject(Me.__BuildControlPanelContainer())
        __parser.AddParsedSubObject(Me.__BuildControl__control44())
    End Sub

    ''' <summary>
    ''' Sets page options and registers the content template; the controls themselves are built
    ''' later, when the master page instantiates that template.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_mailserversettings_aspx)
        ' An empty title, so any title shown must come from the master page or be set from code.
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Main.master"
        ' PageId is a member of the base page; the value is used as given.
        __ctrl.PageId = 16
        ' View state for this page is always encrypted, whether or not a control asks for
        ' encryption.
        __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
        ' Keeps the scroll position after postbacks, such as the one raised by the use-default
        ' checkbox.
        __ctrl.MaintainScrollPositionOnPostBack = True
        ' Culture is set before the content template is registered, so controls are built with the
        ' request's culture already in place.
        Me.InitializeCulture()
        ' The placeholder name must match a ContentPlaceHolder in the master page; if it doesn't,
        ' ASP.NET raises an error when the master page is applied.
        Me.AddContentTemplate("ContentPlaceHolderMain", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
    End Sub

    ''' <summary>
    ''' Entry point into building the page; the base page's own setup has to run before the tree is
    ''' built on top of it.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        ' Must come first, because building the tree relies on state prepared by the base page.
        MyBase.FrameworkInitialize()
        ' Passes this instance as the control to configure, so page-level properties are set
        ' directly on it.
        Me.__BuildControlTree(Me)
        ' Attaches the dependency list filled in the constructor; a change to any listed file
        ' invalidates the compiled page.
        Me.AddWrappedFileDependencies(interface_base_mailserversettings_aspx.__fileDependencies)
    End Sub

    ''' <summary>
    ''' Returns a fixed value that the Page base folds into its view state checks, so view state
    ''' created under a different value is not accepted.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 2077055575
    End Function

    ''' <summary>
    ''' Passes the request straight to the base handler, which runs the whole page life cycle,
    ''' FrameworkInitialize included.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
