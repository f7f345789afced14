Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class interface_base_usercontrols_serverdetails_ascx
    Inherits Global.Web.Base.ServerDetails

    <DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxuPnPRouterSupport() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim control As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxuPnPRouterSupport = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxuPnPRouterSupport"
        control.Text = "Enable support for uPnP port forwarding"
        control.ToolTip = "If enabled, required ports will be forward in the router/firewall automatically. The monitor and service manager must be restarted for the change to take effect.<br/><span style='color:red;'>Only enable if the server is behind a router or hardware firewall with uPnP enabled. </span>"
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 31889, 448, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control125() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 32337, 122, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelKeepAlive() As Global.SolneZa.SDK.Web.UI.Label
        Dim control As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelKeepAlive = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelKeepAlive"
        control.Text = "Keep Alive:"
        control.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 32459, 130, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control126() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 32589, 86, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonUseGlobalKeepAlive() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim control As Global.SolneZa.SDK.Web.UI.RadioButton = New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonUseGlobalKeepAlive = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RadioButtonUseGlobalKeepAlive"
        control.Text = "Default"
        control.GroupName = "KeepAlive"
        control.ToolTip = "Use the connecting server's setting specified in SolneZaMonitor.exe.config. Default setting is enabled."
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 32675, 228, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control127() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 32903, 22, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadiotButtonEnableKeepAlive() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim control As Global.SolneZa.SDK.Web.UI.RadioButton = New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadiotButtonEnableKeepAlive = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RadiotButtonEnableKeepAlive"
        control.Text = "Enable"
        control.GroupName = "KeepAlive"
        control.ToolTip = "Enable keep-alive on all connections to this server. This improves performance but can cause errors on some networks."
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 32925, 238, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control128() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 33163, 22, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonDisableKeepAlive() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim control As Global.SolneZa.SDK.Web.UI.RadioButton = New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonDisableKeepAlive = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RadioButtonDisableKeepAlive"
        control.Text = "Disable"
        control.GroupName = "KeepAlive"
        control.ToolTip = "Disable keep-alive on all connections to this server."
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 33185, 174, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control129() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 33359, 191, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewFirewallInformation() As Global.Telerik.Web.UI.RadPageView
        Dim control As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewFirewallInformation = control
        control.SkinID = "RadPageView"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "PageViewFirewallInformation"
        Dim literal117 As LiteralControl = Me.__BuildControl__control117()
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(literal117)
        Dim rowWindowsFirewall As HtmlTableRow = Me.__BuildControlTRWindowsFirewall()
        parser.AddParsedSubObject(rowWindowsFirewall)
        Dim literal124 As LiteralControl = Me.__BuildControl__control124()
        parser.AddParsedSubObject(literal124)
        Dim checkBoxRouterSupport As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxuPnPRouterSupport()
        parser.AddParsedSubObject(checkBoxRouterSupport)
        Dim literal125 As LiteralControl = Me.__BuildControl__control125()
        parser.AddParsedSubObject(literal125)
        Dim labelKeepAliveControl As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelKeepAlive()
        parser.AddParsedSubObject(labelKeepAliveControl)
        Dim literal126 As LiteralControl = Me.__BuildControl__control126()
        parser.AddParsedSubObject(literal126)
        Dim radioUseGlobal As Global.SolneZa.SDK.Web.UI.RadioButton = Me.__BuildControlRadioButtonUseGlobalKeepAlive()
        parser.AddParsedSubObject(radioUseGlobal)
        Dim literal127 As LiteralControl = Me.__BuildControl__control127()
        parser.AddParsedSubObject(literal127)
        Dim radioEnable As Global.SolneZa.SDK.Web.UI.RadioButton = Me.__BuildControlRadiotButtonEnableKeepAlive()
        parser.AddParsedSubObject(radioEnable)
        Dim literal128 As LiteralControl = Me.__BuildControl__control128()
        parser.AddParsedSubObject(literal128)
        Dim radioDisable As Global.SolneZa.SDK.Web.UI.RadioButton = Me.__BuildControlRadioButtonDisableKeepAlive()
        parser.AddParsedSubObject(radioDisable)
        Dim literal129 As LiteralControl = Me.__BuildControl__control129()
        parser.AddParsedSubObject(literal129)
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 30990, 2582, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control130() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 33572, 6, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control131() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 33667, 213, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control134() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 33960, 18, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control133() As HtmlTableCell
        Dim control As HtmlTableCell = New HtmlTableCell("td")
        CType(control, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal134 As LiteralControl = Me.__BuildControl__control134()
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(literal134)
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 33938, 45, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control136() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34024, 22, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxEnablePublicWebsite() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim control As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnablePublicWebsite = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxEnablePublicWebsite"
        control.Text = "Enable the control panel website"
        control.ToolTip = "Enable the SolneZa website on this server."
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34046, 202, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control137() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34248, 18, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control135() As HtmlTableCell
        Dim control As HtmlTableCell = New HtmlTableCell("td")
        CType(control, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal136 As LiteralControl = Me.__BuildControl__control136()
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(literal136)
        Dim checkBoxWebsite As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxEnablePublicWebsite()
        parser.AddParsedSubObject(checkBoxWebsite)
        Dim literal137 As LiteralControl = Me.__BuildControl__control137()
        parser.AddParsedSubObject(literal137)
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34001, 270, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control132(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control133()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control135()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlTREnableWebsite() As HtmlTableRow
        Dim control As HtmlTableRow = New HtmlTableRow()
        Me.TREnableWebsite = control
        control.ID = "TREnableWebsite"
        Me.__BuildControl__control132(control.Cells)
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 33880, 410, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control138() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34290, 14, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control141() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34406, 18, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control140() As HtmlTableCell
        Dim control As HtmlTableCell = New HtmlTableCell("td")
        CType(control, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal141 As LiteralControl = Me.__BuildControl__control141()
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(literal141)
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34384, 45, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control143() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34470, 22, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxEnableBasicAuth() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim control As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnableBasicAuth = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxEnableBasicAuth"
        control.Text = "Enable basic authentication"
        control.ToolTip = "If checked, the website will use basic authentication instead of the default login page.<br/><span style='color:red;'>Some browsers (Opera, Chrome) are not able to log out when logged in with basic authentication. The only way to log out with these browsers is by closing all browser windows.</span>"
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34492, 450, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control144() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34942, 18, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control142() As HtmlTableCell
        Dim control As HtmlTableCell = New HtmlTableCell("td")
        CType(control, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal143 As LiteralControl = Me.__BuildControl__control143()
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(literal143)
        Dim checkBoxBasicAuth As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxEnableBasicAuth()
        parser.AddParsedSubObject(checkBoxBasicAuth)
        Dim literal144 As LiteralControl = Me.__BuildControl__control144()
        parser.AddParsedSubObject(literal144)
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34447, 518, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control139(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control140()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control142()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlTRBasicAuthentication() As HtmlTableRow
        Dim control As HtmlTableRow = New HtmlTableRow()
        Me.TRBasicAuthentication = control
        control.ID = "TRBasicAuthentication"
        control.Visible = False
        Me.__BuildControl__control139(control.Cells)
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34304, 680, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control145() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 34984, 14, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control148() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 35086, 22, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelRealm() As Global.SolneZa.SDK.Web.UI.Label
        Dim control As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelRealm = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelRealm"
        control.Text = "Realm:"
        control.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 35108, 121, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control149() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 35229, 18, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control147() As HtmlTableCell
        Dim control As HtmlTableCell = New HtmlTableCell("td")
        CType(control, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal148 As LiteralControl = Me.__BuildControl__control148()
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(literal148)
        Dim labelRealmControl As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelRealm()
        parser.AddParsedSubObject(labelRealmControl)
        Dim literal149 As LiteralControl = Me.__BuildControl__control149()
        parser.AddParsedSubObject(literal149)
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 35064, 188, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control151() As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 35293, 22, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxRealm() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim control As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxRealm = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxRealm"
        control.Text = "SolneZa Control Panel"
        control.ToolTip = "The realm used for basic authentication."
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 35315, 193, False})
        Return control
    End Function

End Class
End Namespace
