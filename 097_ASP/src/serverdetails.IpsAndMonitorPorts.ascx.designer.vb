Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_base_usercontrols_serverdetails_ascx
    Inherits Global.Web.Base.ServerDetails

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRequiredFieldValidatorPrimaryIp() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim ctrl As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorPrimaryIp = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RequiredFieldValidatorPrimaryIp"
        ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ctrl.ControlToValidate = "TextBoxPrimaryIp"
        ctrl.ValidationGroup = "Server"
        ctrl.ErrorMessage = "The server's primary IP is required."
        ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5895, 244, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control19() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6139, 26, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRegularExpressionValidatorPrimaryIp() As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
        Dim ctrl As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator = New Global.SolneZa.SDK.Web.UI.RegularExpressionValidator()
        Me.RegularExpressionValidatorPrimaryIp = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RegularExpressionValidatorPrimaryIp"
        ctrl.ControlToValidate = "TextBoxPrimaryIp"
        ctrl.ErrorMessage = "The server's primary IP is not valid."
        ctrl.SetFocusOnError = True
        ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ctrl.ValidationGroup = "Server"
        ctrl.ValidationExpression = "\b(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\b"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6165, 477, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6642, 150, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelFirewallIp() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelFirewallIp = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelFirewallIp"
        ctrl.EnableViewState = False
        ctrl.Text = "Firewall IP:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6792, 132, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control21() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6924, 86, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxFirewallIp() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxFirewallIp = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxFirewallIp"
        ctrl.ToolTip = "If this server is behind a hardware firewall enter the external IP. Leave blank if there is no hardware firewall configured."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7010, 253, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control22() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7263, 45, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRegularExpressionValidator1() As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
        Dim ctrl As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator = New Global.SolneZa.SDK.Web.UI.RegularExpressionValidator()
        Me.RegularExpressionValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RegularExpressionValidator1"
        ctrl.ControlToValidate = "TextBoxFirewallIp"
        ctrl.ErrorMessage = "The server's firewall IP is not valid."
        ctrl.SetFocusOnError = True
        ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ctrl.ValidationGroup = "Server"
        ctrl.ValidationExpression = "\b(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\b"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7308, 471, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control23() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7779, 128, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelPrivateNetworkIp() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPrivateNetworkIp = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelPrivateNetworkIp"
        ctrl.EnableViewState = False
        ctrl.Text = "Private Network IP:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7907, 145, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control24() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8052, 86, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxPrivateNetworkIp() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxPrivateNetworkIp = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxPrivateNetworkIp"
        ctrl.ToolTip = "If this server has a private network enter the private network IP. Leave blank if it doesn't have a private network. The monitor will communicate with other servers in the same private network using this IP."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8138, 342, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control25() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8480, 45, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRegularExpressionValidatorPrivateNetworkIp() As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
        Dim ctrl As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator = New Global.SolneZa.SDK.Web.UI.RegularExpressionValidator()
        Me.RegularExpressionValidatorPrivateNetworkIp = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RegularExpressionValidatorPrivateNetworkIp"
        ctrl.ControlToValidate = "TextBoxPrivateNetworkIp"
        ctrl.ErrorMessage = "The server's private network IP is not valid."
        ctrl.SetFocusOnError = True
        ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ctrl.ValidationGroup = "Server"
        ctrl.ValidationExpression = "\b(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\b"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8525, 499, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control26() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9024, 128, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelSecurePort() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelSecurePort = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelSecurePort"
        ctrl.Text = "Secure Port:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9152, 132, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control27() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9284, 86, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxSecurePort() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxSecurePort = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxSecurePort"
        ctrl.ToolTip = "The port used by the SolneZa monitor for secure connections."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9370, 221, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control28() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9591, 122, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelStandardPort() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelStandardPort = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelStandardPort"
        ctrl.EnableViewState = False
        ctrl.Text = "Standard Port:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9713, 136, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control29() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9849, 86, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxStandardPort() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox = New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxStandardPort = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxStandardPort"
        ctrl.ToolTip = "The port used by the SolneZa monitor for standard connections. This port is used for http uploads and downloads."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9935, 275, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control30() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10210, 45, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCompareValidatorMonitorPorts() As Global.SolneZa.SDK.Web.UI.CompareValidator
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CompareValidator = New Global.SolneZa.SDK.Web.UI.CompareValidator()
        Me.CompareValidatorMonitorPorts = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CompareValidatorMonitorPorts"
        ctrl.ControlToCompare = "NumericTextBoxStandardPort"
        ctrl.ControlToValidate = "NumericTextBoxSecurePort"
        ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ctrl.ValidationGroup = "Server"
        ctrl.Operator = System.Web.UI.WebControls.ValidationCompareOperator.NotEqual
        ctrl.ErrorMessage = "The secure and standard ports should not be the same."
        ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10255, 354, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control31() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10609, 192, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxBindAllIps() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxBindAllIps = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxBindAllIps"
        ctrl.Checked = True
        ctrl.Text = "Bind to all IP addresses"
        ctrl.ToolTip = "Specify if the SolneZa monitor should bind to all IPs. If this server has a private network enable this option so it can communicate and download/upload files with other monitors without using the internet connection."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10801, 355, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control32() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11156, 122, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelName() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelName = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelName"
        ctrl.Text = "Name:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11278, 119, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control33() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11397, 86, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxServerName() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxServerName = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxServerName"
        ctrl.MaxLength = 100
        ctrl.ToolTip = "The name used to identify this server."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11483, 161, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control34() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11644, 56, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control35() As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11767, 92, True})
        Return ctrl
    End Function
End Class
End Namespace
