Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()> _
Partial Public Class interface_base_usercontrols_serverdetails_ascx
    Inherits Global.Web.Base.ServerDetails

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ServerDetails.ascx"
        If Not interface_base_usercontrols_serverdetails_ascx.__initialized Then
            interface_base_usercontrols_serverdetails_ascx.__initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''SupportAutoEvents property.
    '''</summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return false
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,Global.ASP.global_asax)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 650
        traceData(3) = 13
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
        Dim helper As Global.System.Reflection.MethodInfo
        Dim helperType As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            helper = helperType.GetMethod(helperName)
        Else
            helper = Nothing
        End If
        Return helper
    End Function

    Private Sub __PageInspector_SetTraceData(ParamArray parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabServerInfo() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        Me.TabServerInfo = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "Server Settings"
        tab.PageViewID = "PageViewServerInformation"
        CType(tab, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabServerInfo")
        Dim traceData(4) As Object
        traceData(0) = tab
        traceData(1) = Nothing
        traceData(2) = 863
        traceData(3) = 143
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return tab
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabVirtualServerInfo() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        Me.TabVirtualServerInfo = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "Virtual Server Settings"
        tab.PageViewID = "PageViewVirtualServerInformation"
        CType(tab, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabVirtualServerInfo")
        Dim traceData(4) As Object
        traceData(0) = tab
        traceData(1) = Nothing
        traceData(2) = 1020
        traceData(3) = 165
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return tab
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabFirewallInfo() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        Me.TabFirewallInfo = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "Router/Firewall Settings"
        tab.PageViewID = "PageViewFirewallInformation"
        CType(tab, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabFirewallInfo")
        Dim traceData(4) As Object
        traceData(0) = tab
        traceData(1) = Nothing
        traceData(2) = 1199
        traceData(3) = 156
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return tab
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabWebSiteInfo() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        Me.TabWebSiteInfo = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "Web Site Settings"
        tab.PageViewID = "PageViewWebSiteInformation"
        CType(tab, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabWebSiteInfo")
        Dim traceData(4) As Object
        traceData(0) = tab
        traceData(1) = Nothing
        traceData(2) = 1369
        traceData(3) = 147
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return tab
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabServerCustomFields() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        Me.TabServerCustomFields = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "Custom Fields"
        tab.PageViewID = "PageViewServerCustomFields"
        CType(tab, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabServerCustomFields")
        Dim traceData(4) As Object
        traceData(0) = tab
        traceData(1) = Nothing
        traceData(2) = 1530
        traceData(3) = 150
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return tab
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control3(ByVal tabs As Global.Telerik.Web.UI.RadTabCollection)
        Dim serverInfoTab As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabServerInfo()
        tabs.Add(serverInfoTab)
        Dim virtualServerInfoTab As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabVirtualServerInfo()
        tabs.Add(virtualServerInfoTab)
        Dim firewallInfoTab As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabFirewallInfo()
        tabs.Add(firewallInfoTab)
        Dim webSiteInfoTab As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabWebSiteInfo()
        tabs.Add(webSiteInfoTab)
        Dim customFieldsTab As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabServerCustomFields()
        tabs.Add(customFieldsTab)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadTabStripServerDetails() As Global.Telerik.Web.UI.RadTabStrip
        Dim tabStrip As New Global.Telerik.Web.UI.RadTabStrip()
        Me.RadTabStripServerDetails = tabStrip
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripServerDetails"
        tabStrip.MultiPageID = "RadMultiPageServerDetails"
        tabStrip.SelectedIndex = 0
        tabStrip.ValidationGroup = "Server"
        Me.__BuildControl__control3(tabStrip.Tabs)
        Dim traceData(4) As Object
        traceData(0) = tabStrip
        traceData(1) = Nothing
        traceData(2) = 663
        traceData(3) = 1062
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return tabStrip
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 1725
        traceData(3) = 6
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabToolBar1() As Global.ASP.interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As New Global.ASP.interface_base_usercontrols_tabtoolbar_ascx()
        Me.TabToolBar1 = toolBar
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.ID = "TabToolBar1"
        Dim traceData(4) As Object
        traceData(0) = toolBar
        traceData(1) = Nothing
        traceData(2) = 1731
        traceData(3) = 50
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return toolBar
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf)
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 1781
        traceData(3) = 40
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 1929
        traceData(3) = 6
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 2039
        traceData(3) = 343
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxIsMaster() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxIsMaster = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxIsMaster"
        checkBox.Text = "Is the master server"
        checkBox.Enabled = False
        checkBox.ToolTip = "Specifies if this server is the master. The master server is able to send commands to all servers and handles licensing."
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 2382
        traceData(3) = 273
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 2655
        traceData(3) = 186
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxEnabled() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnabled = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxEnabled"
        checkBox.Checked = True
        checkBox.Text = "Enabled"
        checkBox.ToolTip = "Enable or disable this server. If it is disabled all the services located in this server will not be visible in the control panel."
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 2841
        traceData(3) = 248
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 3089
        traceData(3) = 186
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxDisableUpdates() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxDisableUpdates = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxDisableUpdates"
        checkBox.Text = "Disable automatic updates"
        checkBox.ToolTip = "If updates are disabled the only way to update is with the SolneZa Update Tool."
        checkBox.Checked = False
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 3275
        traceData(3) = 223
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 3498
        traceData(3) = 122
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelDatacenter() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDatacenter = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelDatacenter"
        label.EnableViewState = False
        label.Text = "Datacenter:"
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 3620
        traceData(3) = 131
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 3751
        traceData(3) = 86
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDropDownListDatacenter() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDownList As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListDatacenter = dropDownList
        dropDownList.ApplyStyleSheetSkin(Me.Page)
        dropDownList.ID = "DropDownListDatacenter"
        dropDownList.DataTextField = "Name"
        dropDownList.DataValueField = "DatacenterId"
        dropDownList.ToolTip = "The datacenter where the server is located."
        Dim traceData(4) As Object
        traceData(0) = dropDownList
        traceData(1) = Nothing
        traceData(2) = 3837
        traceData(3) = 199
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return dropDownList
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 4036
        traceData(3) = 122
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelPrivateNetwork() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPrivateNetwork = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelPrivateNetwork"
        label.EnableViewState = False
        label.Text = "Private Network:"
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 4158
        traceData(3) = 140
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 4298
        traceData(3) = 86
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDropDownListPrivateNetwork() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDownList As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListPrivateNetwork = dropDownList
        dropDownList.ApplyStyleSheetSkin(Me.Page)
        dropDownList.ID = "DropDownListPrivateNetwork"
        dropDownList.DataTextField = "Name"
        dropDownList.DataValueField = "PrivateNetworkId"
        dropDownList.ToolTip = "The server's private network."
        Dim traceData(4) As Object
        traceData(0) = dropDownList
        traceData(1) = Nothing
        traceData(2) = 4384
        traceData(3) = 193
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return dropDownList
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 4577
        traceData(3) = 122
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelOperatingSystem() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelOperatingSystem = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelOperatingSystem"
        label.EnableViewState = False
        label.Text = "Operating System:"
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 4699
        traceData(3) = 142
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 4841
        traceData(3) = 86
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDropDownListOperatingSystem() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDownList As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListOperatingSystem = dropDownList
        dropDownList.SkinID = "DropDownList"
        dropDownList.ApplyStyleSheetSkin(Me.Page)
        dropDownList.ID = "DropDownListOperatingSystem"
        dropDownList.EnumAssembly = "SolneZa.SDK"
        dropDownList.EnumType = "SolneZa.SDK.Resources.Objects.OperatingSystem"
        dropDownList.ToolTip = "The operating system running on the server."
        dropDownList.AutoPostBack = True
        dropDownList.ValidationGroup = "Server"
        Dim traceData(4) As Object
        traceData(0) = dropDownList
        traceData(1) = Nothing
        traceData(2) = 4927
        traceData(3) = 326
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return dropDownList
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 5253
        traceData(3) = 122
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelMonitorIp() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelMonitorIp = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelMonitorIp"
        label.Text = "Primary IP:"
        label.EnableViewState = False
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 5375
        traceData(3) = 130
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 5505
        traceData(3) = 86
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxPrimaryIp() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxPrimaryIp = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxPrimaryIp"
        textBox.DefaultFocus = True
        textBox.ToolTip = "The server's primary IP. This IP must be configured in the server's network settings."
        Dim traceData(4) As Object
        traceData(0) = textBox
        traceData(1) = Nothing
        traceData(2) = 5591
        traceData(3) = 233
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return textBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""Validator"">" & vbCrLf & "                        ")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 5824
        traceData(3) = 71
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

End Class
End Namespace
