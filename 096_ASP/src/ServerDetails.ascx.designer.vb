Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Partial Public Class interface_gamehosting_usercontrols_serverdetails_ascx
        Inherits Global.Web.GameHosting.ServerDetails

        Private Shared __initialized As Boolean
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServerDetails.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        '''<summary>
        '''Profile property.
        '''</summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        '''<summary>
        '''SupportAutoEvents property.
        '''</summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance property.
        '''</summary>
        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 446, 263, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                Return helperType.GetMethod(helperName)
            End If
            Return Nothing
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxGameHostingEnabled() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxGameHostingEnabled = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxGameHostingEnabled"
            checkBox.Text = "Enable the game hosting module"
            checkBox.Checked = True
            checkBox.AutoPostBack = True
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 709, 196, False})
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 905, 130, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxGameMonitorEnabled() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxGameMonitorEnabled = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxGameMonitorEnabled"
            checkBox.Text = "Enable the game monitor service"
            checkBox.Checked = True
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 1035, 159, False})
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1194, 130, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxKeepSteamFilesUpdated() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxKeepSteamFilesUpdated = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxKeepSteamFilesUpdated"
            checkBox.Text = "Keep Steam game server files updated"
            checkBox.Checked = False
            checkBox.ToolTip = "Automatically updates the base files used for new game servers."
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 1324, 242, False})
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1566, 130, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxDisableNewServices() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxDisableNewServices = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxDisableNewServices"
            checkBox.Text = "Disable new services"
            checkBox.Checked = False
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 1696, 149, False})
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1845, 82, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelGameFilesPath() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelGameFilesPath = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelGameFilesPath"
            label.EnableViewState = False
            label.Text = "Game Files Path:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1927, 156, False})
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2083, 62, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxGameFilesPath() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxGameFilesPath = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxGameFilesPath"
            textBox.MaxLength = 255
            textBox.Text = "C:\TCAFiles\Games"
            textBox.ToolTip = "The path where the game server installation files are located or where they will be saved when downloaded from a server."
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 2145, 271, False})
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2416, 82, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelUserFilesPath() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelUserFilesPath = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelUserFilesPath"
            label.EnableViewState = False
            label.Text = "User Files Path:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 2498, 156, False})
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2654, 62, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxUserFilesPath() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxUserFilesPath = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxUserFilesPath"
            textBox.MaxLength = 255
            textBox.Text = "C:\TCAFiles\Users"
            textBox.ToolTip = "The path where the game servers will be created. On Linux this path is only used if the game is configured to run as root (not recommended). Files will be copied to the home folder of the user that runs the service. By default this folder is /home/tcagame."
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 2716, 424, False})
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3140, 82, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelFolderTemplate() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelFolderTemplate = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelFolderTemplate"
            label.EnableViewState = False
            label.Text = "Folder Template:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 3222, 157, False})
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3379, 62, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxFolderTemplate() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxFolderTemplate = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxFolderTemplate"
            textBox.MaxLength = 255
            textBox.ToolTip = "The template used to determine the folder where the game server will be created. With the default values the game server's path will look like this: {0}"
            Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 3441, 279, False})
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            <div class=""Validator"">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3720, 37, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRequiredFieldValidatorTemplate() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim validator As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
            RequiredFieldValidatorTemplate = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RequiredFieldValidatorTemplate"
            validator.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            validator.ControlToValidate = "TextBoxFolderTemplate"
            validator.ValidationGroup = "Server"
            validator.ErrorMessage = "The folder template is required."
            validator.SetFocusOnError = True
            Me.__PageInspector_SetTraceData(New Object() {validator, Nothing, 3757, 244, False})
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl("</div>" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4001, 136, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxEnableSharing() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxEnableSharing = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxEnableSharing"
            checkBox.Text = "Share files with other servers"
            CType(checkBox, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "shareSwitch();")
            checkBox.ToolTip = "Specify if the installation files located in this server can be shared with other servers."
            Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 4137, 264, False})
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4401, 32, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4526, 14, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLabelShareMethod() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            LabelShareMethod = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelShareMethod"
            label.EnableViewState = False
            label.Text = "Share Method:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 4540, 151, False})
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control18() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4691, 10, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leadingLiteral As System.Web.UI.LiteralControl = __BuildControl__control17()
            Dim label As Global.SolneZa.SDK.Web.UI.Label
            Dim trailingLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            label = __BuildControlLabelShareMethod()
            parser.AddParsedSubObject(label)
            trailingLiteral = __BuildControl__control18()
            parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 4504, 202, False})
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4739, 14, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlDropDownListShareMethod() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim dropDownList As New Global.SolneZa.SDK.Web.UI.DropDownList()
            DropDownListShareMethod = dropDownList
            dropDownList.SkinID = "DropDownList"
            dropDownList.ApplyStyleSheetSkin(Me.Page)
            dropDownList.ID = "DropDownListShareMethod"
            dropDownList.DataValueField = "FullName"
            dropDownList.DataTextField = "Name"
            Me.__PageInspector_SetTraceData(New Object() {dropDownList, Nothing, 4753, 178, False})
            Return dropDownList
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control21() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4931, 10, True})
            Return literal
        End Function
    End Class
End Namespace
