Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class interface_solnezaftp_usercontrols_serverdetails_ascx
    Inherits Global.Web.SolneZaFtp.ServerDetails

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/SolneZaFtp/UserControls/ServerDetails.ascx"
        If (Not __initialized) Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''SupportAutoEvents property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return false
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,Global.ASP.global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "<table  cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 127, 254, True})
        Return __ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If (helperType IsNot Nothing) Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If (__PageInspector_SetTraceDataMethod IsNot Nothing) Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxEnabled() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnabled = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxEnabled"
        __ctrl.Checked = True
        __ctrl.Text = "Enable the SolneZa FTP server"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 381, 146, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 527, 120, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxSeparateProcess() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxSeparateProcess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxSeparateProcess"
        __ctrl.Text = "Start as a separate process"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 647, 137, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 784, 58, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelWelcomeMessage() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelWelcomeMessage = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelWelcomeMessage"
        __ctrl.Text = "Welcome Message:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 842, 141, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 983, 38, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxWelcomeMessage() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxWelcomeMessage = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxWelcomeMessage"
        __ctrl.ToolTip = "The message shown to the user when connecting to the FTP server."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1021, 158, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1179, 41, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRequiredFieldValidatorWelcomeMessage() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim __ctrl As New SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorWelcomeMessage = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RequiredFieldValidatorWelcomeMessage"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ControlToValidate = "TextBoxWelcomeMessage"
        __ctrl.ValidationGroup = "Server"
        __ctrl.ErrorMessage = "The FTP server's welcome message is required."
        __ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1220, 263, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</div>" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1483, 74, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelFtpServerIp() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelFtpServerIp = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelFtpServerIp"
        __ctrl.Text = "FTP IP:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1557, 129, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1686, 52, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxFtpServerIp() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxFtpServerIp = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxFtpServerIp"
        __ctrl.ToolTip = "The IP that will be used by the FTP server. Leave blank to use all available IPs."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1738, 189, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1927, 37, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRegularExpressionValidatorFtpServerIp() As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Dim __ctrl As New SolneZa.SDK.Web.UI.RegularExpressionValidator()
        Me.RegularExpressionValidatorFtpServerIp = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RegularExpressionValidatorFtpServerIp"
        __ctrl.ControlToValidate = "TextBoxFtpServerIp"
        __ctrl.ErrorMessage = "The FTP server IP is not valid."
        __ctrl.SetFocusOnError = True
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ValidationGroup = "Server"
        __ctrl.ValidationExpression = "\b(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\b"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1964, 475, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</div>" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2439, 88, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelFtpServerPort() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelFtpServerPort = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelFtpServerPort"
        __ctrl.EnableViewState = False
        __ctrl.Text = "FTP Port:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2527, 151, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2678, 38, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxFtpServerPort() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxFtpServerPort = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxFtpServerPort"
        __ctrl.ToolTip = "The port used by the FTP server."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2716, 189, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2905, 72, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelPassiveModeIp() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelPassiveModeIp = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelPassiveModeIp"
        __ctrl.EnableViewState = False
        __ctrl.Text = "IP for Passive Mode:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2977, 161, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3138, 52, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxPassiveModeIp() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxPassiveModeIp = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxPassiveModeIp"
        __ctrl.ToolTip = "The IP that will be used by the FTP server for passive connections. If you have a hardware firewall or multiple networks set it to the external IP. Leave blank to use the default settings."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3190, 298, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3488, 37, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRegularExpressionValidatorPassiveModeIp() As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Dim __ctrl As New SolneZa.SDK.Web.UI.RegularExpressionValidator()
        Me.RegularExpressionValidatorPassiveModeIp = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RegularExpressionValidatorPassiveModeIp"
        __ctrl.ControlToValidate = "TextBoxPassiveModeIp"
        __ctrl.ErrorMessage = "The IP for passive mode is not valid."
        __ctrl.SetFocusOnError = True
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ValidationGroup = "Server"
        __ctrl.ValidationExpression = "\b(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\b"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3525, 485, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</div>" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4010, 88, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelPassivePortStart() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelPassivePortStart = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelPassivePortStart"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Passive Port Start:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4098, 162, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4260, 52, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxPassivePortStart() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxPassivePortStart = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxPassivePortStart"
        __ctrl.ToolTip = "The port range used by the FTP server for passive connections. If you have a firewall you must open incoming TCP connections for this port range."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4312, 304, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4616, 72, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelPassivePortEnd() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelPassivePortEnd = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelPassivePortEnd"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Passive Port End:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4688, 158, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4846, 52, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxPassivePortEnd() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxPassivePortEnd = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxPassivePortEnd"
        __ctrl.ToolTip = "The port range used by the FTP server for passive connections. If you have a firewall you must open inbound TCP connections for this port range."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4898, 301, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5199, 37, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCompareValidatorPassivePorts() As SolneZa.SDK.Web.UI.CompareValidator
        Dim __ctrl As New SolneZa.SDK.Web.UI.CompareValidator()
        Me.CompareValidatorPassivePorts = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CompareValidatorPassivePorts"
        __ctrl.ControlToCompare = "NumericTextBoxPassivePortStart"
        __ctrl.ControlToValidate = "NumericTextBoxPassivePortEnd"
        __ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ValidationGroup = "Server"
        __ctrl.Operator = System.Web.UI.WebControls.ValidationCompareOperator.GreaterThanEqual
        __ctrl.Type = System.Web.UI.WebControls.ValidationDataType.Integer
        __ctrl.ErrorMessage = "Passive port end should be greater than passive port start."
        __ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5236, 376, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</div>" & vbCrLf & "        </td>        " & vbCrLf & "    </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5612, 46, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5743, 14, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelTlsMode() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelTlsMode = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelTlsMode"
        __ctrl.EnableViewState = False
        __ctrl.Text = "SSL/TLS Mode:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5757, 148, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control22() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control23()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelTlsMode()
        __parser.AddParsedSubObject(__ctrl2)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5721, 189, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control25() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5943, 14, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDropDownListTlsMode() As SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As New SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListTlsMode = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListTlsMode"
        __ctrl.EnumAssembly = "SolneZa.FtpServer.ModuleApi"
        __ctrl.EnumType = "SolneZa.FtpServer.ModuleApi.Resources.SecureFtpMode"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5957, 268, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control24() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control25()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListTlsMode()
        __parser.AddParsedSubObject(__ctrl2)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5920, 310, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control21(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control22()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control24()
        __ctrl.Add(__ctrl2)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRSecureMode() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRSecureMode = __ctrl
        __ctrl.ID = "TRSecureMode"
        __ctrl.Visible = False
        Me.__BuildControl__control21(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5658, 583, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control26() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6241, 56, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelDirectoryListingStyle() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelDirectoryListingStyle = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelDirectoryListingStyle"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Directory Listing Style:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6297, 173, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6470, 52, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As New System.Web.UI.WebControls.ListItem()
        __ctrl.Text = "Ms-DOS/Windows"
        __ctrl.Value = "0"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control30() As System.Web.UI.WebControls.ListItem
        Dim __ctrl As New System.Web.UI.WebControls.ListItem()
        __ctrl.Text = "UNIX"
        __ctrl.Value = "1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control28(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim __ctrl1 As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control29()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control30()
        __ctrl.Add(__ctrl2)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDropDownListDirectoryListingStyle() As SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As New SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListDirectoryListingStyle = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListDirectoryListingStyle"
        __ctrl.ToolTip = "Specify the directory listing style. Some tools like GSA:RconConnect require UNIX listing style."
        Me.__BuildControl__control28(__ctrl.Items)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6522, 398, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control31() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6920, 72, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelBufferSize() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelBufferSize = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelBufferSize"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Buffer Size:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6992, 151, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control32() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7143, 38, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxBufferSize() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxBufferSize = __ctrl
        __ctrl.SkinID = "NumericTextBoxMaxInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxBufferSize"
        __ctrl.ToolTip = "The buffer size in bytes used to upload and download files. A higher buffer will improve speed but use more CPU and memory. This is also the buffer size used by the built-in FTP client."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7181, 341, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control33() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7522, 58, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelSessionTimeout() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelSessionTimeout = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelSessionTimeout"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Session Timeout:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7580, 141, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control34() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7721, 38, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxSessionTimeout() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxSessionTimeout = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxSessionTimeout"
        __ctrl.ToolTip = "The time in seconds after a session is disconnected if there is no activity. Set to 0 to disable."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7759, 254, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control35() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8013, 72, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelMaxDownloadSpeed() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelMaxDownloadSpeed = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelMaxDownloadSpeed"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Max Download Speed:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8085, 164, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control36() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8249, 38, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxMaxDownloadSpeed() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxMaxDownloadSpeed = __ctrl
        __ctrl.SkinID = "NumericTextBoxMaxInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxMaxDownloadSpeed"
        __ctrl.ToolTip = "The maximum download speed in kilobytes per second. Set to 0 to disable."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8287, 234, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control37() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8521, 72, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelMaxUploadSpeed() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        Me.LabelMaxUploadSpeed = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelMaxUploadSpeed"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Max Upload Speed:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8593, 160, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control38() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8753, 38, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxMaxUploadSpeed() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxMaxUploadSpeed = __ctrl
        __ctrl.SkinID = "NumericTextBoxMaxInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxMaxUploadSpeed"
        __ctrl.ToolTip = "The maximum upload speed in kilobytes per second. Set to 0 to disable."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8791, 230, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control39() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9021, 120, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxApplyLimitsBetweenMonitor() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxApplyLimitsBetweenMonitor = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxApplyLimitsBetweenMonitor"
        __ctrl.Checked = True
        __ctrl.Text = "Apply speed limits to transfers between monitors"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9141, 183, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control40() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9324, 120, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxApplyLimitsToAdmin() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxApplyLimitsToAdmin = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxApplyLimitsToAdmin"
        __ctrl.Checked = True
        __ctrl.Text = "Apply speed limits to admins"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9444, 156, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control41() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9600, 120, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxEnableIpV6() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnableIpV6 = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxEnableIpV6"
        __ctrl.Checked = True
        __ctrl.Text = "Enable support for IPv6"
        __ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9720, 163, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control42() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9883, 22, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control45() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9985, 10, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control44() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control45()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9963, 37, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control47() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10033, 14, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxEnableFtps() As SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnableFtps = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxEnableFtps"
        __ctrl.Text = "Enable support for FTPS"
        __ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10047, 148, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control46() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control47()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Dim __ctrl2 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxEnableFtps()
        __parser.AddParsedSubObject(__ctrl2)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10010, 190, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control43(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control44()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control46()
        __ctrl.Add(__ctrl2)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRFtps() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRFtps = __ctrl
        __ctrl.ID = "TRFtps"
        __ctrl.Visible = False
        Me.__BuildControl__control43(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9905, 306, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control48() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10211, 93, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_solnezaftp_usercontrols_serverdetails_ascx)
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxEnabled())
        __parser.AddParsedSubObject(Me.__BuildControl__control3())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxSeparateProcess())
        __parser.AddParsedSubObject(Me.__BuildControl__control4())
        __parser.AddParsedSubObject(Me.__BuildControlLabelWelcomeMessage())
        __parser.AddParsedSubObject(Me.__BuildControl__control5())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxWelcomeMessage())
        __parser.AddParsedSubObject(Me.__BuildControl__control6())
        __parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorWelcomeMessage())
        __parser.AddParsedSubObject(Me.__BuildControl__control7())
        __parser.AddParsedSubObject(Me.__BuildControlLabelFtpServerIp())
        __parser.AddParsedSubObject(Me.__BuildControl__control8())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxFtpServerIp())
        __parser.AddParsedSubObject(Me.__BuildControl__control9())
        __parser.AddParsedSubObject(Me.__BuildControlRegularExpressionValidatorFtpServerIp())
        __parser.AddParsedSubObject(Me.__BuildControl__control10())
        __parser.AddParsedSubObject(Me.__BuildControlLabelFtpServerPort())
        __parser.AddParsedSubObject(Me.__BuildControl__control11())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxFtpServerPort())
        __parser.AddParsedSubObject(Me.__BuildControl__control12())
        __parser.AddParsedSubObject(Me.__BuildControlLabelPassiveModeIp())
        __parser.AddParsedSubObject(Me.__BuildControl__control13())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxPassiveModeIp())
        __parser.AddParsedSubObject(Me.__BuildControl__control14())
        __parser.AddParsedSubObject(Me.__BuildControlRegularExpressionValidatorPassiveModeIp())
        __parser.AddParsedSubObject(Me.__BuildControl__control15())
        __parser.AddParsedSubObject(Me.__BuildControlLabelPassivePortStart())
        __parser.AddParsedSubObject(Me.__BuildControl__control16())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxPassivePortStart())
        __parser.AddParsedSubObject(Me.__BuildControl__control17())
        __parser.AddParsedSubObject(Me.__BuildControlLabelPassivePortEnd())
        __parser.AddParsedSubObject(Me.__BuildControl__control18())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxPassivePortEnd())
        __parser.AddParsedSubObject(Me.__BuildControl__control19())
        __parser.AddParsedSubObject(Me.__BuildControlCompareValidatorPassivePorts())
        __parser.AddParsedSubObject(Me.__BuildControl__control20())
        __parser.AddParsedSubObject(Me.__BuildControlTRSecureMode())
        __parser.AddParsedSubObject(Me.__BuildControl__control26())
        __parser.AddParsedSubObject(Me.__BuildControlLabelDirectoryListingStyle())
        __parser.AddParsedSubObject(Me.__BuildControl__control27())
        __parser.AddParsedSubObject(Me.__BuildControlDropDownListDirectoryListingStyle())
        __parser.AddParsedSubObject(Me.__BuildControl__control31())
        __parser.AddParsedSubObject(Me.__BuildControlLabelBufferSize())
        __parser.AddParsedSubObject(Me.__BuildControl__control32())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxBufferSize())
        __parser.AddParsedSubObject(Me.__BuildControl__control33())
        __parser.AddParsedSubObject(Me.__BuildControlLabelSessionTimeout())
        __parser.AddParsedSubObject(Me.__BuildControl__control34())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxSessionTimeout())
        __parser.AddParsedSubObject(Me.__BuildControl__control35())
        __parser.AddParsedSubObject(Me.__BuildControlLabelMaxDownloadSpeed())
        __parser.AddParsedSubObject(Me.__BuildControl__control36())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxMaxDownloadSpeed())
        __parser.AddParsedSubObject(Me.__BuildControl__control37())
        __parser.AddParsedSubObject(Me.__BuildControlLabelMaxUploadSpeed())
        __parser.AddParsedSubObject(Me.__BuildControl__control38())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxMaxUploadSpeed())
        __parser.AddParsedSubObject(Me.__BuildControl__control39())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxApplyLimitsBetweenMonitor())
        __parser.AddParsedSubObject(Me.__BuildControl__control40())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxApplyLimitsToAdmin())
        __parser.AddParsedSubObject(Me.__BuildControl__control41())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxEnableIpV6())
        __parser.AddParsedSubObject(Me.__BuildControl__control42())
        __parser.AddParsedSubObject(Me.__BuildControlTRFtps())
        __parser.AddParsedSubObject(Me.__BuildControl__control48())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub

End Class
End Namespace
