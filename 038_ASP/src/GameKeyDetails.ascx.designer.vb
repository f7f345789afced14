Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_gamekeydetails_ascx
    Inherits Global.Web.GameHosting.GameKeyDetails

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameKeyDetails.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''Gets the Application object.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
        Dim proxy As New Global.Telerik.Web.UI.RadAjaxManagerProxy()
        Me.RadAjaxManager1 = proxy
        proxy.ID = "RadAjaxManager1"
        Me.__PageInspector_SetTraceData(New Object() {proxy, Nothing, 456, 97, False})
        Return proxy
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
        Dim helperType As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 553, 4, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 650, 13, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabKeyInfo() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        Me.TabKeyInfo = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "General Information"
        tab.PageViewID = "PageViewKeyInformation"
        CType(tab, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabKeyInfo")
        tab.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {tab, Nothing, 854, 157, False})
        Return tab
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        Dim tab As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabKeyInfo()
        __ctrl.Add(tab)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripKeyDetails() As Global.Telerik.Web.UI.RadTabStrip
        Dim tabStrip As New Global.Telerik.Web.UI.RadTabStrip()
        Me.RadTabStripKeyDetails = tabStrip
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripKeyDetails"
        tabStrip.MultiPageID = "RadMultiPageKeyDetails"
        tabStrip.SelectedIndex = 0
        tabStrip.ValidationGroup = "Key"
        Me.__BuildControl__control4(tabStrip.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {tabStrip, Nothing, 663, 393, False})
        Return tabStrip
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1056, 6, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As Global.ASP.interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As New Global.ASP.interface_base_usercontrols_tabtoolbar_ascx()
        Me.TabToolBar1 = toolBar
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(New Object() {toolBar, Nothing, 1062, 50, False})
        Return toolBar
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1112, 40, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1257, 6, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1348, 6, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1411, 279, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelKey() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelKey = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelKey"
        label.Text = "Key:"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1690, 117, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1807, 86, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxKey() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxKey = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxKey"
        textBox.MaxLength = 255
        textBox.DefaultFocus = True
        textBox.ToolTip = "Specify the key used for this game."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 1893, 171, False})
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2064, 45, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidatorKey() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim validator As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorKey = validator
        validator.ApplyStyleSheetSkin(Me.Page)
        validator.ID = "RequiredFieldValidatorKey"
        validator.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        validator.ControlToValidate = "TextBoxKey"
        validator.ValidationGroup = "Key"
        validator.ErrorMessage = "The key is required."
        validator.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {validator, Nothing, 2109, 213, False})
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("</div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2322, 128, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelServer() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelServer = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelServer"
        label.Text = "Server:"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 2450, 123, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2573, 86, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlServers1() As Global.ASP.interface_base_usercontrols_objectselection_servers_ascx
        Dim servers As New Global.ASP.interface_base_usercontrols_objectselection_servers_ascx()
        Me.Servers1 = servers
        servers.InitializeAsUserControl(Me.Page)
        servers.ID = "Servers1"
        CType(servers, Global.System.Web.UI.IAttributeAccessor).SetAttribute("AddEmptyItem", "true")
        CType(servers, Global.System.Web.UI.IAttributeAccessor).SetAttribute("UseDefaultDataSource", "true")
        CType(servers, Global.System.Web.UI.IAttributeAccessor).SetAttribute("BlankText", "All servers")
        servers.AutoDataBind = True
        servers.AutoPostBack = True
        servers.ToolTip = "Select the server where this key will be used. Leave blank to use the key on any server. If the specified server is deleted, the keys are also deleted."
        Me.__PageInspector_SetTraceData(New Object() {servers, Nothing, 2659, 335, False})
        Return servers
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2994, 122, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelIpAddress() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelIpAddress = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelIpAddress"
        label.Text = "Ip Address:"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 3116, 130, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3246, 86, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListServerIps() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListServerIps = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownListServerIps"
        dropDown.DataTextField = "IpAddress"
        dropDown.DataValueField = "IpAddress"
        Me.__PageInspector_SetTraceData(New Object() {dropDown, Nothing, 3332, 215, False})
        Return dropDown
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName""></td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3547, 168, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxHide() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxHide = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.Checked = True
        checkBox.ID = "CheckBoxHide"
        checkBox.Text = "Hide"
        checkBox.ToolTip = "Specify if this key is hidden when used in the command line."
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 3715, 172, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName""></td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3887, 168, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxReusable() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxReusable = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.Checked = True
        checkBox.ID = "CheckBoxReusable"
        checkBox.Text = "Reusable"
        checkBox.ToolTip = "Specify if the key can be reused. If unchecked, the key will be deleted when the game service is deleted."
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 4055, 225, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName""></td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4280, 168, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxAssigned() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxAssigned = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.Checked = True
        checkBox.ID = "CheckBoxAssigned"
        checkBox.Text = "Assigned"
        checkBox.Enabled = False
        checkBox.ToolTip = "Specifies if the key is assigned to a service."
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 4448, 182, False})
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4630, 56, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRecordInformation1() As Global.ASP.interface_base_usercontrols_recordinformation_ascx
        Dim recordInfo As New Global.ASP.interface_base_usercontrols_recordinformation_ascx()
        Me.RecordInformation1 = recordInfo
        recordInfo.InitializeAsUserControl(Me.Page)
        recordInfo.ID = "RecordInformation1"
        Me.__PageInspector_SetTraceData(New Object() {recordInfo, Nothing, 4686, 86, False})
        Return recordInfo
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4772, 149, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelInfoContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelInfoContainer = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelInfoContainer"
        Dim parser As Global.System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(Me.__BuildControl__control9())
        parser.AddParsedSubObject(Me.__BuildControlLabelKey())
        parser.AddParsedSubObject(Me.__BuildControl__control10())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxKey())
        parser.AddParsedSubObject(Me.__BuildControl__control11())
        parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorKey())
        parser.AddParsedSubObject(Me.__BuildControl__control12())
        parser.AddParsedSubObject(Me.__BuildControlLabelServer())
        parser.AddParsedSubObject(Me.__BuildControl__control13())
        parser.AddParsedSubObject(Me.__BuildControlServers1())
        parser.AddParsedSubObject(Me.__BuildControl__control14())
        parser.AddParsedSubObject(Me.__BuildControlLabelIpAddress())
        parser.AddParsedSubObject(Me.__BuildControl__control15())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListServerIps())
        parser.AddParsedSubObject(Me.__BuildControl__control16())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxHide())
        parser.AddParsedSubObject(Me.__BuildControl__control17())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxReusable())
        parser.AddParsedSubObject(Me.__BuildControl__control18())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxAssigned())
        parser.AddParsedSubObject(Me.__BuildControl__control19())
        parser.AddParsedSubObject(Me.__BuildControlRecordInformation1())
        parser.AddParsedSubObject(Me.__BuildControl__control20())
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 1354, 3586, False})
        Return panel
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4940, 6, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewKeyInformation() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewKeyInformation = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewKeyInformation"
        Dim parser As Global.System.Web.UI.IParserAccessor = pageView
        parser.AddParsedSubObject(Me.__BuildControl__control8())
        parser.AddParsedSubObject(Me.__BuildControlPanelInfoContainer())
        parser.AddParsedSubObject(Me.__BuildControl__control21())
        Me.__PageInspector_SetTraceData(New Object() {pageView, Nothing, 1263, 3705, False})
        Return pageView
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4968, 2, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageKeyDetails() As Global.Telerik.Web.UI.RadMultiPage
        Dim multiPage As New Global.Telerik.Web.UI.RadMultiPage()
        Me.RadMultiPageKeyDetails = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPageKeyDetails"
        multiPage.SelectedIndex = 0
        Dim parser As Global.System.Web.UI.IParserAccessor = multiPage
        parser.AddParsedSubObject(Me.__BuildControl__control7())
        parser.AddParsedSubObject(Me.__BuildControlPageViewKeyInformation())
        parser.AddParsedSubObject(Me.__BuildControl__control22())
        Me.__PageInspector_SetTraceData(New Object() {multiPage, Nothing, 1152, 3841, False})
        Return multiPage
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4993, 10, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelContainer = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        Dim parser As Global.System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(Me.__BuildControl__control3())
        parser.AddParsedSubObject(Me.__BuildControlRadTabStripKeyDetails())
        parser.AddParsedSubObject(Me.__BuildControl__control5())
        parser.AddParsedSubObject(Me.__BuildControlTabToolBar1())
        parser.AddParsedSubObject(Me.__BuildControl__control6())
        parser.AddParsedSubObject(Me.__BuildControlRadMultiPageKeyDetails())
        parser.AddParsedSubObject(Me.__BuildControl__control23())
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 557, 4465, False})
        Return panel
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_gamekeydetails_ascx)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.__BuildControlRadAjaxManager1())
        parser.AddParsedSubObject(Me.__BuildControl__control2())
        parser.AddParsedSubObject(Me.__BuildControlPanelContainer())
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
