Option Strict On
Option Explicit On

Imports Web.Base
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Web.UI

Namespace ASP

    Partial Public Class interface_base_usercontrols_serverdetails_ascx
        Inherits Global.Web.Base.ServerDetails

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control152() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""Validator"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 35508, 71, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidatorRealm() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim validator As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
            RequiredFieldValidatorRealm = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RequiredFieldValidatorRealm"
            validator.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            validator.ControlToValidate = "TextBoxRealm"
            validator.ValidationGroup = "Server"
            validator.ErrorMessage = "The realm is required."
            validator.SetFocusOnError = True
            Me.__PageInspector_SetTraceData(New Object() {validator, Nothing, 35579, 222, False})
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control153() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 35801, 46, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control150() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim openingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control151()
            Dim realmTextBox As Global.SolneZa.SDK.Web.UI.TextBox
            Dim validatorOpeningLiteral As Global.System.Web.UI.LiteralControl
            Dim realmValidator As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim closingLiteral As Global.System.Web.UI.LiteralControl
            Dim parser As Global.System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(openingLiteral)
            realmTextBox = __BuildControlTextBoxRealm()
            parser.AddParsedSubObject(realmTextBox)
            validatorOpeningLiteral = __BuildControl__control152()
            parser.AddParsedSubObject(validatorOpeningLiteral)
            realmValidator = __BuildControlRequiredFieldValidatorRealm()
            parser.AddParsedSubObject(realmValidator)
            closingLiteral = __BuildControl__control153()
            parser.AddParsedSubObject(closingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 35270, 582, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control146(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control147()
            __ctrl.Add(nameCell)
            Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control150()
            __ctrl.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRRealm() As Global.System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
            TRRealm = row
            row.ID = "TRRealm"
            row.Visible = False
            __BuildControl__control146(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 34998, 873, False})
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control154() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 35871, 80, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelLogOutUrl() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelLogOutUrl = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelLogOutUrl"
            label.Text = "Logout Url:"
            label.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 35951, 130, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control155() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36081, 86, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxLogOutUrl() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxLogOutUrl = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxLogOutUrl"
            textBox.Text = "~/Interface/Base/Login.aspx"
            textBox.ToolTip = "The url where the user is redirected after logging out. This can be overridden per theme. The default url is the login page (~/Interface/base/Login.aspx)."
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 36167, 317, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control156() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <div class=""Validator"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36484, 71, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidatorLogOutUrl() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim validator As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
            RequiredFieldValidatorLogOutUrl = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RequiredFieldValidatorLogOutUrl"
            validator.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            validator.ControlToValidate = "TextBoxLogOutUrl"
            validator.ValidationGroup = "Server"
            validator.ErrorMessage = "The logout url is required."
            validator.SetFocusOnError = True
            Me.__PageInspector_SetTraceData(New Object() {validator, Nothing, 36555, 235, False})
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control157() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 36790, 150, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelWebProxyIp() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelWebProxyIp = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelWebProxyIp"
            label.Text = "Web Proxy IP:"
            label.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 36940, 133, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control158() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 37073, 86, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxWebProxyIp() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxWebProxyIp = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxWebProxyIp"
            textBox.ToolTip = "This is a global setting that applies to all servers. If the control panel is accessed through a custom proxy enter the IP. Specify multiple IPs seperated by comma. Leave blank to enable support for Cloudflare DDoS protection."
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 37159, 356, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control159() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 37515, 28, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            Label1 = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "Label1"
            label.EnableViewState = False
            label.Text = "(global setting)"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 37543, 127, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control160() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 37670, 122, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelWebProxyIpHeader() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelWebProxyIpHeader = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelWebProxyIpHeader"
            label.Text = "Web Proxy IP Header:"
            label.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 37792, 146, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control161() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 37938, 86, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxWebProxyIpHeader() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxWebProxyIpHeader = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxWebProxyIpHeader"
            textBox.ToolTip = "This is a global setting that applies to all servers. Enter the name of the HTTP header that has the client IP. Leave blank to enable support for Cloudflare DDoS protection."
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 38024, 308, False})
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control162() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 38332, 28, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            Label2 = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "Label2"
            label.EnableViewState = False
            label.Text = "(global setting)"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 38360, 127, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control163() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 38487, 186, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxWebProxyDebug() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxWebProxyDebug = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxWebProxyDebug"
            checkBox.Text = "Enable web proxy debugging"
            checkBox.ToolTip = "This is a global setting that applies to all servers. If checked, a log named Logs\Web\(date)-webproxy.log will be created with debugging information for each web proxy request.</span>"
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 38673, 332, False})
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control164() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 39005, 28, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel3() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            Label3 = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "Label3"
            label.EnableViewState = False
            label.Text = "(global setting)"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 39033, 127, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control165() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 39160, 191, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPageViewWebSiteInformation() As Global.Telerik.Web.UI.RadPageView
            Dim pageView As New Global.Telerik.Web.UI.RadPageView()
            PageViewWebSiteInformation = pageView
            pageView.SkinID = "RadPageView"
            pageView.ApplyStyleSheetSkin(Me.Page)
            pageView.ID = "PageViewWebSiteInformation"
            Dim openingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control131()
            Dim parser As Global.System.Web.UI.IParserAccessor = pageView
            parser.AddParsedSubObject(openingLiteral)
            Dim enableWebsiteRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = __BuildControlTREnableWebsite()
            parser.AddParsedSubObject(enableWebsiteRow)
            Dim afterEnableWebsiteLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control138()
            parser.AddParsedSubObject(afterEnableWebsiteLiteral)
            Dim basicAuthenticationRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = __BuildControlTRBasicAuthentication()
            parser.AddParsedSubObject(basicAuthenticationRow)
            Dim afterBasicAuthenticationLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control145()
            parser.AddParsedSubObject(afterBasicAuthenticationLiteral)
            Dim realmRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = __BuildControlTRRealm()
            parser.AddParsedSubObject(realmRow)
            Dim logOutUrlRowLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control154()
            parser.AddParsedSubObject(logOutUrlRowLiteral)
            Dim logOutUrlLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelLogOutUrl()
            parser.AddParsedSubObject(logOutUrlLabel)
            Dim logOutUrlValueLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control155()
            parser.AddParsedSubObject(logOutUrlValueLiteral)
            Dim logOutUrlTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxLogOutUrl()
            parser.AddParsedSubObject(logOutUrlTextBox)
            Dim logOutUrlValidatorLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control156()
            parser.AddParsedSubObject(logOutUrlValidatorLiteral)
            Dim logOutUrlValidator As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator = __BuildControlRequiredFieldValidatorLogOutUrl()
            parser.AddParsedSubObject(logOutUrlValidator)
            Dim webProxyIpRowLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control157()
            parser.AddParsedSubObject(webProxyIpRowLiteral)
            Dim webProxyIpLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelWebProxyIp()
            parser.AddParsedSubObject(webProxyIpLabel)
            Dim webProxyIpValueLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control158()
            parser.AddParsedSubObject(webProxyIpValueLiteral)
            Dim webProxyIpTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxWebProxyIp()
            parser.AddParsedSubObject(webProxyIpTextBox)
            Dim webProxyIpSpaceLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control159()
            parser.AddParsedSubObject(webProxyIpSpaceLiteral)
            Dim webProxyIpNoteLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabel1()
            parser.AddParsedSubObject(webProxyIpNoteLabel)
            Dim webProxyIpHeaderRowLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control160()
            parser.AddParsedSubObject(webProxyIpHeaderRowLiteral)
            Dim webProxyIpHeaderLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelWebProxyIpHeader()
            parser.AddParsedSubObject(webProxyIpHeaderLabel)
            Dim webProxyIpHeaderValueLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control161()
            parser.AddParsedSubObject(webProxyIpHeaderValueLiteral)
            Dim webProxyIpHeaderTextBox As Global.SolneZa.SDK.Web.UI.TextBox = __BuildControlTextBoxWebProxyIpHeader()
            parser.AddParsedSubObject(webProxyIpHeaderTextBox)
            Dim webProxyIpHeaderSpaceLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control162()
            parser.AddParsedSubObject(webProxyIpHeaderSpaceLiteral)
            Dim webProxyIpHeaderNoteLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabel2()
            parser.AddParsedSubObject(webProxyIpHeaderNoteLabel)
            Dim webProxyDebugRowLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control163()
            parser.AddParsedSubObject(webProxyDebugRowLiteral)
            Dim webProxyDebugCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxWebProxyDebug()
            parser.AddParsedSubObject(webProxyDebugCheckBox)
            Dim webProxyDebugSpaceLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control164()
            parser.AddParsedSubObject(webProxyDebugSpaceLiteral)
            Dim webProxyDebugNoteLabel As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabel3()
            parser.AddParsedSubObject(webProxyDebugNoteLabel)
            Dim closingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control165()
            parser.AddParsedSubObject(closingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {pageView, Nothing, 33578, 5795, False})
            Return pageView
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control166() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 39373, 6, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control167() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 39468, 311, True})
            Return literal
        End Function
    End Class
End Namespace
