Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_gamelinkdetails_ascx
        Inherits Global.Web.GameHosting.GameLinkDetails

        Private Shared __initialized As Boolean

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameLinkDetails.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Return New LiteralControl(vbCrLf & "<div>" & vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = toolBar
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            Return toolBar
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Return New LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf & "    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Return New LiteralControl(vbCrLf & "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelName() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelName = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelName"
            label.EnableViewState = False
            label.Text = "Name:"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxName() As SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxName = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxName"
            textBox.MaxLength = 255
            textBox.ToolTip = "The name of your custom link."
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    <div class=""Validator"">")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidatorTextBox() As SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim validator As New SolneZa.SDK.Web.UI.RequiredFieldValidator()
            RequiredFieldValidatorTextBox = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RequiredFieldValidatorTextBox"
            validator.Display = ValidatorDisplay.Dynamic
            validator.ControlToValidate = "TextBoxName"
            validator.ValidationGroup = "Link"
            validator.ErrorMessage = "The link's name is required."
            validator.SetFocusOnError = True
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Return New LiteralControl("</div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelDescription() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelDescription = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelDescription"
            label.EnableViewState = False
            label.Text = "Description:"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxDescription() As SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxDescription = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxDescription"
            textBox.DefaultFocus = True
            textBox.MaxLength = 255
            textBox.ToolTip = "The tooltip shown when the user places the mouse pointer over the link."
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    <div class=""Validator"">")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidatorDescription() As SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim validator As New SolneZa.SDK.Web.UI.RequiredFieldValidator()
            RequiredFieldValidatorDescription = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RequiredFieldValidatorDescription"
            validator.Display = ValidatorDisplay.Dynamic
            validator.ControlToValidate = "TextBoxDescription"
            validator.ValidationGroup = "Link"
            validator.ErrorMessage = "The link's description is required."
            validator.SetFocusOnError = True
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Return New LiteralControl("</div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelTemplateVariables() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelTemplateVariables = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelTemplateVariables"
            label.EnableViewState = False
            label.Text = "Variables:"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"" style=""width: 100%"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlVariables1() As interface_base_usercontrols_objectselection_variables_ascx
            Dim variables As New interface_base_usercontrols_objectselection_variables_ascx()
            Variables1 = variables
            variables.InitializeAsUserControl(Me.Page)
            variables.ID = "Variables1"
            variables.ToolTip = "The variables available for this URL."
            Return variables
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LiteralControl
            Return New LiteralControl("[ Insert ]")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkInsertTemplate() As SolneZa.SDK.Web.UI.HyperLink
            Dim hyperLink As New SolneZa.SDK.Web.UI.HyperLink()
            HyperLinkInsertTemplate = hyperLink
            hyperLink.SkinID = "HyperLinkCommand"
            hyperLink.ApplyStyleSheetSkin(Me.Page)
            hyperLink.ID = "HyperLinkInsertTemplate"
            Dim parser As IParserAccessor = hyperLink
            parser.AddParsedSubObject(__BuildControl__control13())
            Return hyperLink
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelUrl() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelUrl = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelUrl"
            label.Text = "Url:"
            label.EnableViewState = False
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxUrl() As SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxUrl = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxUrl"
            textBox.MaxLength = 1024
            textBox.ToolTip = "This link's url."
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelStyle() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelStyle = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelStyle"
            label.EnableViewState = False
            label.Text = "Custom Style:"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxStyle() As SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxStyle = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxStyle"
            textBox.DefaultFocus = True
            textBox.ToolTip = "Custom style for the iframe."
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelImageUrl() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelImageUrl = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelImageUrl"
            label.EnableViewState = False
            label.Text = "Icon URL:"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxImageUrl() As SolneZa.SDK.Web.UI.TextBox
            Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxImageUrl = textBox
            textBox.SkinID = "TextBox"
            textBox.ApplyStyleSheetSkin(Me.Page)
            textBox.ID = "TextBoxImageUrl"
            textBox.MaxLength = 1024
            textBox.ToolTip = "The url to the icon's image. The image's size should be 64x64 pixels. If the url is not specified the default icon will be used."
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    <div class=""Validator"">")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRegularExpressionValidatorIconUrl() As SolneZa.SDK.Web.UI.RegularExpressionValidator
            Dim validator As New SolneZa.SDK.Web.UI.RegularExpressionValidator()
            RegularExpressionValidatorIconUrl = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RegularExpressionValidatorIconUrl"
            validator.ControlToValidate = "TextBoxImageUrl"
            validator.Display = ValidatorDisplay.Dynamic
            validator.ValidationExpression = "([\w]|http:\/\/|https:\/\/|\/|~\/)(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?"
            validator.ValidationGroup = "Link"
            validator.ErrorMessage = "The icon url is not valid."
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As LiteralControl
            Return New LiteralControl("</div></td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelViewOrder() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelViewOrder = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelViewOrder"
            label.EnableViewState = False
            label.Text = "View Order:"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxViewOrder() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim numericTextBox As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxViewOrder = numericTextBox
            numericTextBox.SkinID = "NumericTextBoxUInt"
            numericTextBox.ApplyStyleSheetSkin(Me.Page)
            numericTextBox.ID = "NumericTextBoxViewOrder"
            numericTextBox.Value = New Nullable(Of Double)(0.0R)
            Return numericTextBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">                        " & vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxNewWindow() As SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxNewWindow = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxNewWindow"
            CType(checkBox, System.Web.UI.WebControls.CheckBox).Text = "Open in a new window"
            checkBox.ToolTip = "Check if the link should open in a new window."
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">                        " & vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxIframe() As SolneZa.SDK.Web.UI.CheckBox
            Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxIframe = checkBox
            checkBox.SkinID = "CheckBox"
            checkBox.ApplyStyleSheetSkin(Me.Page)
            checkBox.ID = "CheckBoxIframe"
            CType(checkBox, System.Web.UI.WebControls.CheckBox).Text = "Open in iframe"
            checkBox.ToolTip = "Check if you want to open the link inside an iframe."
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As LiteralControl
            Return New LiteralControl(vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelTeamSpeak3Reminder() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelTeamSpeak3Reminder = label
            label.ApplyStyleSheetSkin(Me.Page)
            label.EnableViewState = False
            label.ID = "LabelTeamSpeak3Reminder"
            label.Text = "Add this to your <HEAD></HEAD> to auto resize the iframe: <script src='https://cdnjs.cloudflare.com/ajax/libs/iframe-resizer/3.6.2/iframeResizer.contentWindow.min.js'></script>"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlIframeReminder() As HtmlGenericControl
            Dim reminder As New HtmlGenericControl("div")
            IframeReminder = reminder
            CType(reminder, IAttributeAccessor).SetAttribute("class", "StaticValidator")
            reminder.ID = "IframeReminder"
            CType(reminder, IAttributeAccessor).SetAttribute("style", "padding-top:5px;")
            reminder.Visible = False
            Dim parser As IParserAccessor = reminder
            parser.AddParsedSubObject(__BuildControlLabelTeamSpeak3Reminder())
            Return reminder
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As LiteralControl
            Return New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelGeneralContainer() As SolneZa.SDK.Web.UI.Panel
            Dim panel As New SolneZa.SDK.Web.UI.Panel()
            PanelGeneralContainer = panel
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelGeneralContainer"
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(__BuildControl__control4())
            parser.AddParsedSubObject(__BuildControlLabelName())
            parser.AddParsedSubObject(__BuildControl__control5())
            parser.AddParsedSubObject(__BuildControlTextBoxName())
            parser.AddParsedSubObject(__BuildControl__control6())
            parser.AddParsedSubObject(__BuildControlRequiredFieldValidatorTextBox())
            parser.AddParsedSubObject(__BuildControl__control7())
            parser.AddParsedSubObject(__BuildControlLabelDescription())
            parser.AddParsedSubObject(__BuildControl__control8())
            parser.AddParsedSubObject(__BuildControlTextBoxDescription())
            parser.AddParsedSubObject(__BuildControl__control9())
            parser.AddParsedSubObject(__BuildControlRequiredFieldValidatorDescription())
            parser.AddParsedSubObject(__BuildControl__control10())
            parser.AddParsedSubObject(__BuildControlLabelTemplateVariables())
            parser.AddParsedSubObject(__BuildControl__control11())
            parser.AddParsedSubObject(__BuildControlVariables1())
            parser.AddParsedSubObject(__BuildControl__control12())
            parser.AddParsedSubObject(__BuildControlHyperLinkInsertTemplate())
            parser.AddParsedSubObject(__BuildControl__control14())
            parser.AddParsedSubObject(__BuildControlLabelUrl())
            parser.AddParsedSubObject(__BuildControl__control15())
            parser.AddParsedSubObject(__BuildControlTextBoxUrl())
            parser.AddParsedSubObject(__BuildControl__control16())
            parser.AddParsedSubObject(__BuildControlLabelStyle())
            parser.AddParsedSubObject(__BuildControl__control17())
            parser.AddParsedSubObject(__BuildControlTextBoxStyle())
            parser.AddParsedSubObject(__BuildControl__control18())
            parser.AddParsedSubObject(__BuildControlLabelImageUrl())
            parser.AddParsedSubObject(__BuildControl__control19())
            parser.AddParsedSubObject(__BuildControlTextBoxImageUrl())
            parser.AddParsedSubObject(__BuildControl__control20())
            parser.AddParsedSubObject(__BuildControlRegularExpressionValidatorIconUrl())
            parser.AddParsedSubObject(__BuildControl__control21())
            parser.AddParsedSubObject(__BuildControlLabelViewOrder())
            parser.AddParsedSubObject(__BuildControl__control22())
            parser.AddParsedSubObject(__BuildControlNumericTextBoxViewOrder())
            parser.AddParsedSubObject(__BuildControl__control23())
            parser.AddParsedSubObject(__BuildControlCheckBoxNewWindow())
            parser.AddParsedSubObject(__BuildControl__control24())
            parser.AddParsedSubObject(__BuildControlCheckBoxIframe())
            parser.AddParsedSubObject(__BuildControl__control25())
            parser.AddParsedSubObject(__BuildControlIframeReminder())
            parser.AddParsedSubObject(__BuildControl__control26())
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As LiteralControl
            Return New LiteralControl(vbCrLf & "</div>" & vbCrLf)
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
            Dim panel As New SolneZa.SDK.Web.UI.Panel()
            PanelContainer = panel
            panel.SkinID = "Panel"
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelContainer"
            panel.IsHeaderContainer = True
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(__BuildControl__control2())
            parser.AddParsedSubObject(__BuildControlTabToolBar1())
            parser.AddParsedSubObject(__BuildControl__control3())
            parser.AddParsedSubObject(__BuildControlPanelGeneralContainer())
            parser.AddParsedSubObject(__BuildControl__control27())
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_gamelinkdetails_ascx)
            Dim container As SolneZa.SDK.Web.UI.Panel = __BuildControlPanelContainer()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(container)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub

    End Class

End Namespace
