Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_companyinfo_ascx
        Inherits Global.Web.Base.CompanyInfo1

        Private Const FieldValueCellText As String = vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "
        Private Const NextFieldNameCellText As String = vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        "
        Private Const ValidatorOpenText As String = vbCrLf & "                        <div class=""Validator"">"
        Private Const ValidatorCloseText As String = "</div>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        "
        Private Const PanelBarCellText As String = "</td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "            "
        Private Const TemplateOpenText As String = vbCrLf & "                                    "
        Private Const TemplateCloseText As String = vbCrLf & "                                "

        Private Shared isInitialized As Boolean

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/CompanyInfo.ascx"
            If Not isInitialized Then
                isInitialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As Global.ASP.global_asax
            Get
                Return DirectCast(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function BuildLiteral(ByVal text As String) As LiteralControl
            Return New LiteralControl(text)
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTemplateLiteral(ByVal text As String) As LiteralControl
            Dim literal As New LiteralControl(text)
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTabCompanyInfo() As RadTab
            Dim tab As New RadTab()
            TabCompanyInfo = tab
            tab.ApplyStyleSheetSkin(Me.Page)
            tab.Text = "Company Info"
            tab.PageViewID = "PageViewCompanyInfo"
            CType(tab, IAttributeAccessor).SetAttribute("ID", "TabCompanyInfo")
            tab.Visible = False
            Return tab
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRadTabStripCompanyInfo() As RadTabStrip
            Dim tabStrip As New RadTabStrip()
            RadTabStripCompanyInfo = tabStrip
            tabStrip.SkinID = "RadTabStrip"
            tabStrip.ApplyStyleSheetSkin(Me.Page)
            tabStrip.ID = "RadTabStripCompanyInfo"
            tabStrip.MultiPageID = "RadMultiPageCompanyInfo"
            tabStrip.SelectedIndex = 0
            tabStrip.Tabs.Add(BuildTabCompanyInfo())
            Return tabStrip
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = toolBar
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            Return toolBar
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabelCompanyName() As Global.SolneZa.SDK.Web.UI.Label
            Dim nameLabel As New Global.SolneZa.SDK.Web.UI.Label()
            LabelCompanyName = nameLabel
            nameLabel.SkinID = "Label"
            nameLabel.ApplyStyleSheetSkin(Me.Page)
            nameLabel.ID = "LabelCompanyName"
            nameLabel.Text = "Company Name:"
            nameLabel.EnableViewState = False
            Return nameLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTextBoxCompanyName() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim nameTextBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxCompanyName = nameTextBox
            nameTextBox.SkinID = "TextBox"
            nameTextBox.ApplyStyleSheetSkin(Me.Page)
            nameTextBox.ID = "TextBoxCompanyName"
            nameTextBox.MaxLength = 255
            Return nameTextBox
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabelCompanyEmail() As Global.SolneZa.SDK.Web.UI.Label
            Dim emailLabel As New Global.SolneZa.SDK.Web.UI.Label()
            LabelCompanyEmail = emailLabel
            emailLabel.SkinID = "Label"
            emailLabel.ApplyStyleSheetSkin(Me.Page)
            emailLabel.ID = "LabelCompanyEmail"
            emailLabel.Text = "Company Email:"
            emailLabel.EnableViewState = False
            Return emailLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTextBoxCompanyEmail() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim emailTextBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxCompanyEmail = emailTextBox
            emailTextBox.SkinID = "TextBox"
            emailTextBox.ApplyStyleSheetSkin(Me.Page)
            emailTextBox.ID = "TextBoxCompanyEmail"
            emailTextBox.MaxLength = 255
            Return emailTextBox
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRegularExpressionValidatorCompanyEmailValid() As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
            Dim validator As New Global.SolneZa.SDK.Web.UI.RegularExpressionValidator()
            RegularExpressionValidatorCompanyEmailValid = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RegularExpressionValidatorCompanyEmailValid"
            validator.Display = ValidatorDisplay.Dynamic
            validator.ErrorMessage = "The company e-mail address is not valid."
            validator.ValidationExpression = "^[\w\.\-\+]+@[a-zA-Z0-9\-]+(\.[a-zA-Z0-9\-]{1,})*(\.[a-zA-Z]{2,10}){1,2}$"
            validator.ControlToValidate = "TextBoxCompanyEmail"
            validator.ValidationGroup = "CompanyInfo"
            validator.SetFocusOnError = True
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabelCompanyUrl() As Global.SolneZa.SDK.Web.UI.Label
            Dim urlLabel As New Global.SolneZa.SDK.Web.UI.Label()
            LabelCompanyUrl = urlLabel
            urlLabel.SkinID = "Label"
            urlLabel.ApplyStyleSheetSkin(Me.Page)
            urlLabel.ID = "LabelCompanyUrl"
            urlLabel.Text = "Company Website:"
            urlLabel.EnableViewState = False
            Return urlLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTextBoxCompanyUrl() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim urlTextBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxCompanyUrl = urlTextBox
            urlTextBox.SkinID = "TextBox"
            urlTextBox.ApplyStyleSheetSkin(Me.Page)
            urlTextBox.ID = "TextBoxCompanyUrl"
            urlTextBox.MaxLength = 255
            urlTextBox.ToolTip = "Url to the company website."
            Return urlTextBox
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRegularExpressionValidatorCompanyUrl() As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
            Dim validator As New Global.SolneZa.SDK.Web.UI.RegularExpressionValidator()
            RegularExpressionValidatorCompanyUrl = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RegularExpressionValidatorCompanyUrl"
            validator.ControlToValidate = "TextBoxCompanyUrl"
            validator.Display = ValidatorDisplay.Dynamic
            validator.ValidationExpression = "(ftp|http|https):\/\/(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?"
            validator.ValidationGroup = "CompanyInfo"
            validator.ErrorMessage = "The company website url is not valid."
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabelCompanyLogo() As Global.SolneZa.SDK.Web.UI.Label
            Dim logoLabel As New Global.SolneZa.SDK.Web.UI.Label()
            LabelCompanyLogo = logoLabel
            logoLabel.SkinID = "Label"
            logoLabel.ApplyStyleSheetSkin(Me.Page)
            logoLabel.ID = "LabelCompanyLogo"
            logoLabel.Text = "Company Logo:"
            logoLabel.EnableViewState = False
            Return logoLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTextBoxCompanyLogo() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim logoTextBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxCompanyLogo = logoTextBox
            logoTextBox.SkinID = "TextBox"
            logoTextBox.ApplyStyleSheetSkin(Me.Page)
            logoTextBox.ID = "TextBoxCompanyLogo"
            logoTextBox.MaxLength = 255
            logoTextBox.ToolTip = "Url to the company logo."
            Return logoTextBox
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRegularExpressionValidatorCompanyLogo() As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
            Dim validator As New Global.SolneZa.SDK.Web.UI.RegularExpressionValidator()
            RegularExpressionValidatorCompanyLogo = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RegularExpressionValidatorCompanyLogo"
            validator.ControlToValidate = "TextBoxCompanyLogo"
            validator.Display = ValidatorDisplay.Dynamic
            validator.ValidationExpression = "(ftp|http|https):\/\/(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?"
            validator.ValidationGroup = "CompanyInfo"
            validator.ErrorMessage = "The url to the company logo is not valid."
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabelControlPanelUrl() As Global.SolneZa.SDK.Web.UI.Label
            Dim panelUrlLabel As New Global.SolneZa.SDK.Web.UI.Label()
            LabelControlPanelUrl = panelUrlLabel
            panelUrlLabel.SkinID = "Label"
            panelUrlLabel.ApplyStyleSheetSkin(Me.Page)
            panelUrlLabel.ID = "LabelControlPanelUrl"
            panelUrlLabel.Text = "Control Panel Url:"
            panelUrlLabel.EnableViewState = False
            Return panelUrlLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTextBoxControlPanelUrl() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim panelUrlTextBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxControlPanelUrl = panelUrlTextBox
            panelUrlTextBox.SkinID = "TextBox"
            panelUrlTextBox.ApplyStyleSheetSkin(Me.Page)
            panelUrlTextBox.ID = "TextBoxControlPanelUrl"
            panelUrlTextBox.MaxLength = 255
            panelUrlTextBox.ToolTip = "Url to the control panel website."
            Return panelUrlTextBox
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidatorControlPanelUrl() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim validator As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
            RequiredFieldValidatorControlPanelUrl = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RequiredFieldValidatorControlPanelUrl"
            validator.Display = ValidatorDisplay.Dynamic
            validator.ControlToValidate = "TextBoxControlPanelUrl"
            validator.ValidationGroup = "CompanyInfo"
            validator.ErrorMessage = "The control panel url is required."
            validator.SetFocusOnError = True
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRegularExpressionValidatorControlPanelUrl() As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
            Dim validator As New Global.SolneZa.SDK.Web.UI.RegularExpressionValidator()
            RegularExpressionValidatorControlPanelUrl = validator
            validator.ApplyStyleSheetSkin(Me.Page)
            validator.ID = "RegularExpressionValidatorControlPanelUrl"
            validator.ControlToValidate = "TextBoxControlPanelUrl"
            validator.Display = ValidatorDisplay.Dynamic
            validator.ValidationExpression = "(ftp|http|https):\/\/(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?"
            validator.ValidationGroup = "CompanyInfo"
            validator.ErrorMessage = "The control panel url is not valid."
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabelSignature() As Global.SolneZa.SDK.Web.UI.Label
            Dim signatureLabel As New Global.SolneZa.SDK.Web.UI.Label()
            LabelSignature = signatureLabel
            signatureLabel.SkinID = "Label"
            signatureLabel.ApplyStyleSheetSkin(Me.Page)
            signatureLabel.ID = "LabelSignature"
            signatureLabel.Text = "Email Signature:"
            signatureLabel.EnableViewState = False
            Return signatureLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabelEmailHeader() As Global.SolneZa.SDK.Web.UI.Label
            Dim headerLabel As New Global.SolneZa.SDK.Web.UI.Label()
            LabelEmailHeader = headerLabel
            headerLabel.SkinID = "Label"
            headerLabel.ApplyStyleSheetSkin(Me.Page)
            headerLabel.ID = "LabelEmailHeader"
            headerLabel.Text = "Email Header:"
            headerLabel.EnableViewState = False
            Return headerLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildEditorTool(ByVal toolName As String) As EditorTool
            Dim tool As New EditorTool()
            tool.Name = toolName
            Return tool
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildFormattingToolGroup() As EditorToolGroup
            Dim group As New EditorToolGroup()
            group.Tools.Add(BuildEditorTool("Bold"))
            group.Tools.Add(BuildEditorTool("Italic"))
            group.Tools.Add(BuildEditorTool("Underline"))
            group.Tools.Add(BuildEditorTool("StrikeThrough"))
            group.Tools.Add(New EditorSeparator())
            group.Tools.Add(BuildEditorTool("JustifyLeft"))
            group.Tools.Add(BuildEditorTool("JustifyCenter"))
            group.Tools.Add(BuildEditorTool("JustifyRight"))
            group.Tools.Add(BuildEditorTool("JustifyFull"))
            group.Tools.Add(BuildEditorTool("JustifyNone"))
            group.Tools.Add(New EditorSeparator())
            group.Tools.Add(BuildEditorTool("Indent"))
            group.Tools.Add(BuildEditorTool("Outdent"))
            group.Tools.Add(BuildEditorTool("InsertOrderedList"))
            group.Tools.Add(BuildEditorTool("InsertUnorderedList"))
            group.Tools.Add(New EditorSeparator())
            group.Tools.Add(BuildEditorTool("ForeColor"))
            group.Tools.Add(BuildEditorTool("BackColor"))
            Return group
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHistoryToolGroup() As EditorToolGroup
            Dim group As New EditorToolGroup()
            group.Tools.Add(BuildEditorTool("Undo"))
            group.Tools.Add(BuildEditorTool("Redo"))
            Return group
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildFontToolGroup() As EditorToolGroup
            Dim group As New EditorToolGroup()
            group.Tools.Add(BuildEditorTool("FormatBlock"))
            group.Tools.Add(BuildEditorTool("FontName"))
            group.Tools.Add(BuildEditorTool("FontSize"))
            Return group
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildInsertToolGroup() As EditorToolGroup
            Dim group As New EditorToolGroup()
            group.Tools.Add(BuildEditorTool("InsertTable"))
            group.Tools.Add(BuildEditorTool("InsertHorizontalRule"))
            group.Tools.Add(BuildEditorTool("ImageManager"))
            group.Tools.Add(BuildEditorTool("DocumentManager"))
            group.Tools.Add(BuildEditorTool("LinkManager"))
            group.Tools.Add(BuildEditorTool("Unlink"))
            group.Tools.Add(New EditorSeparator())
            group.Tools.Add(BuildEditorTool("Cut"))
            group.Tools.Add(BuildEditorTool("Copy"))
            group.Tools.Add(BuildEditorTool("Paste"))
            group.Tools.Add(BuildEditorTool("PasteFromWord"))
            Return group
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRadEditor(ByVal editorId As String) As RadEditor
            Dim editor As New RadEditor()
            editor.TemplateControl = Me
            editor.ApplyStyleSheetSkin(Me.Page)
            editor.ID = editorId
            editor.Width = New Unit(100.0, UnitType.Percentage)
            editor.Height = New Unit(250.0, UnitType.Pixel)
            editor.ContentAreaCssFile = "~/Interface/Base/Styles/EditorContentArea.css"
            editor.EnableResize = False
            editor.Tools.Add(BuildFormattingToolGroup())
            editor.Tools.Add(BuildHistoryToolGroup())
            editor.Tools.Add(BuildFontToolGroup())
            editor.Tools.Add(BuildInsertToolGroup())
            Return editor
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPlainTextBox(ByVal textBoxId As String) As Global.SolneZa.SDK.Web.UI.TextBox
            Dim plainTextBox As New Global.SolneZa.SDK.Web.UI.TextBox()
            plainTextBox.TemplateControl = Me
            plainTextBox.SkinID = "TextArea"
            plainTextBox.ApplyStyleSheetSkin(Me.Page)
            plainTextBox.ID = textBoxId
            plainTextBox.TextMode = TextBoxMode.MultiLine
            plainTextBox.Width = New Unit(989.0, UnitType.Pixel)
            plainTextBox.Height = New Unit(250.0, UnitType.Pixel)
            Return plainTextBox
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildSignatureEditorTemplate(ByVal container As Control)
            Dim accessor As IParserAccessor = container
            accessor.AddParsedSubObject(BuildTemplateLiteral(TemplateOpenText))
            accessor.AddParsedSubObject(BuildRadEditor("RadEditorSignature"))
            accessor.AddParsedSubObject(BuildTemplateLiteral(TemplateCloseText))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildSignatureTextTemplate(ByVal container As Control)
            Dim accessor As IParserAccessor = container
            accessor.AddParsedSubObject(BuildTemplateLiteral(TemplateOpenText))
            accessor.AddParsedSubObject(BuildPlainTextBox("TextBoxSignature"))
            accessor.AddParsedSubObject(BuildTemplateLiteral(TemplateCloseText))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildEmailHeaderEditorTemplate(ByVal container As Control)
            Dim accessor As IParserAccessor = container
            accessor.AddParsedSubObject(BuildTemplateLiteral(TemplateOpenText))
            accessor.AddParsedSubObject(BuildRadEditor("RadEditorEmailHeader"))
            accessor.AddParsedSubObject(BuildTemplateLiteral(TemplateCloseText))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildEmailHeaderTextTemplate(ByVal container As Control)
            Dim accessor As IParserAccessor = container
            accessor.AddParsedSubObject(BuildTemplateLiteral(TemplateOpenText))
            accessor.AddParsedSubObject(BuildPlainTextBox("TextBoxEmailHeader"))
            accessor.AddParsedSubObject(BuildTemplateLiteral(TemplateCloseText))
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildTemplateItem(ByVal contentTemplate As BuildTemplateMethod) As RadPanelItem
            Dim item As New RadPanelItem()
            item.ApplyStyleSheetSkin(Me.Page)
            item.ItemTemplate = New CompiledTemplateBuilder(contentTemplate)
            item.BorderStyle = BorderStyle.None
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHtmlFormatItem(ByVal contentTemplate As BuildTemplateMethod) As RadPanelItem
            Dim item As New RadPanelItem()
            item.ApplyStyleSheetSkin(Me.Page)
            item.BorderStyle = BorderStyle.None
            item.Text = "HTML Format"
            item.Expanded = True
            item.Items.Add(BuildTemplateItem(contentTemplate))
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPlainTextFormatItem(ByVal contentTemplate As BuildTemplateMethod) As RadPanelItem
            Dim item As New RadPanelItem()
            item.ApplyStyleSheetSkin(Me.Page)
            item.BorderStyle = BorderStyle.None
            item.Text = "Plain Text Format"
            item.Items.Add(BuildTemplateItem(contentTemplate))
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRadPanelBarSignature() As RadPanelBar
            Dim panelBar As New RadPanelBar()
            RadPanelBarSignature = panelBar
            panelBar.SkinID = "RadPanelBar"
            panelBar.ApplyStyleSheetSkin(Me.Page)
            panelBar.ID = "RadPanelBarSignature"
            panelBar.Width = New Unit(600.0, UnitType.Pixel)
            panelBar.Height = New Unit(315.0, UnitType.Pixel)
            panelBar.ExpandMode = PanelBarExpandMode.FullExpandedItem
            panelBar.Items.Add(BuildHtmlFormatItem(AddressOf BuildSignatureEditorTemplate))
            panelBar.Items.Add(BuildPlainTextFormatItem(AddressOf BuildSignatureTextTemplate))
            Return panelBar
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRadPanelBarEmailHeader() As RadPanelBar
            Dim panelBar As New RadPanelBar()
            RadPanelBarEmailHeader = panelBar
            panelBar.SkinID = "RadPanelBar"
            panelBar.ApplyStyleSheetSkin(Me.Page)
            panelBar.ID = "RadPanelBarEmailHeader"
            panelBar.Width = New Unit(600.0, UnitType.Pixel)
            panelBar.Height = New Unit(315.0, UnitType.Pixel)
            panelBar.ExpandMode = PanelBarExpandMode.FullExpandedItem
            panelBar.Items.Add(BuildHtmlFormatItem(AddressOf BuildEmailHeaderEditorTemplate))
            panelBar.Items.Add(BuildPlainTextFormatItem(AddressOf BuildEmailHeaderTextTemplate))
            Return panelBar
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPageViewCompanyInfo() As RadPageView
            Dim pageView As New RadPageView()
            PageViewCompanyInfo = pageView
            pageView.SkinID = "RadPageView"
            pageView.ApplyStyleSheetSkin(Me.Page)
            pageView.ID = "PageViewCompanyInfo"
            pageView.Selected = True
            Dim accessor As IParserAccessor = pageView
            accessor.AddParsedSubObject(BuildLiteral(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        "))
            accessor.AddParsedSubObject(BuildLabelCompanyName())
            accessor.AddParsedSubObject(BuildLiteral(FieldValueCellText))
            accessor.AddParsedSubObject(BuildTextBoxCompanyName())
            accessor.AddParsedSubObject(BuildLiteral(NextFieldNameCellText))
            accessor.AddParsedSubObject(BuildLabelCompanyEmail())
            accessor.AddParsedSubObject(BuildLiteral(FieldValueCellText))
            accessor.AddParsedSubObject(BuildTextBoxCompanyEmail())
            accessor.AddParsedSubObject(BuildLiteral(ValidatorOpenText))
            accessor.AddParsedSubObject(BuildRegularExpressionValidatorCompanyEmailValid())
            accessor.AddParsedSubObject(BuildLiteral(ValidatorCloseText))
            accessor.AddParsedSubObject(BuildLabelCompanyUrl())
            accessor.AddParsedSubObject(BuildLiteral(FieldValueCellText))
            accessor.AddParsedSubObject(BuildTextBoxCompanyUrl())
            accessor.AddParsedSubObject(BuildLiteral(ValidatorOpenText))
            accessor.AddParsedSubObject(BuildRegularExpressionValidatorCompanyUrl())
            accessor.AddParsedSubObject(BuildLiteral(ValidatorCloseText))
            accessor.AddParsedSubObject(BuildLabelCompanyLogo())
            accessor.AddParsedSubObject(BuildLiteral(FieldValueCellText))
            accessor.AddParsedSubObject(BuildTextBoxCompanyLogo())
            accessor.AddParsedSubObject(BuildLiteral(ValidatorOpenText))
            accessor.AddParsedSubObject(BuildRegularExpressionValidatorCompanyLogo())
            accessor.AddParsedSubObject(BuildLiteral(ValidatorCloseText))
            accessor.AddParsedSubObject(BuildLabelControlPanelUrl())
            accessor.AddParsedSubObject(BuildLiteral(FieldValueCellText))
            accessor.AddParsedSubObject(BuildTextBoxControlPanelUrl())
            accessor.AddParsedSubObject(BuildLiteral(ValidatorOpenText))
            accessor.AddParsedSubObject(BuildRequiredFieldValidatorControlPanelUrl())
            accessor.AddParsedSubObject(BuildLiteral(vbCrLf & "                        "))
            accessor.AddParsedSubObject(BuildRegularExpressionValidatorControlPanelUrl())
            accessor.AddParsedSubObject(BuildLiteral("</div>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName Top"">"))
            accessor.AddParsedSubObject(BuildLabelSignature())
            accessor.AddParsedSubObject(BuildLiteral(PanelBarCellText))
            accessor.AddParsedSubObject(BuildRadPanelBarSignature())
            accessor.AddParsedSubObject(BuildLiteral(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName Top"">"))
            accessor.AddParsedSubObject(BuildLabelEmailHeader())
            accessor.AddParsedSubObject(BuildLiteral(PanelBarCellText))
            accessor.AddParsedSubObject(BuildRadPanelBarEmailHeader())
            accessor.AddParsedSubObject(BuildLiteral(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        "))
            Return pageView
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRadMultiPageCompanyInfo() As RadMultiPage
            Dim multiPage As New RadMultiPage()
            RadMultiPageCompanyInfo = multiPage
            multiPage.SkinID = "RadMultiPage"
            multiPage.ApplyStyleSheetSkin(Me.Page)
            multiPage.ID = "RadMultiPageCompanyInfo"
            multiPage.SelectedIndex = 0
            Dim accessor As IParserAccessor = multiPage
            accessor.AddParsedSubObject(BuildLiteral(vbCrLf & "        "))
            accessor.AddParsedSubObject(BuildPageViewCompanyInfo())
            accessor.AddParsedSubObject(BuildLiteral(vbCrLf & "    "))
            Return multiPage
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim containerPanel As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelContainer = containerPanel
            containerPanel.SkinID = "Panel"
            containerPanel.ApplyStyleSheetSkin(Me.Page)
            containerPanel.ID = "PanelContainer"
            containerPanel.IsHeaderContainer = True
            Dim accessor As IParserAccessor = containerPanel
            accessor.AddParsedSubObject(BuildLiteral(vbCrLf & "<div>" & vbCrLf & "    "))
            accessor.AddParsedSubObject(BuildRadTabStripCompanyInfo())
            accessor.AddParsedSubObject(BuildLiteral(vbCrLf & "    "))
            accessor.AddParsedSubObject(BuildTabToolBar1())
            accessor.AddParsedSubObject(BuildLiteral(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf))
            accessor.AddParsedSubObject(BuildRadMultiPageCompanyInfo())
            accessor.AddParsedSubObject(BuildLiteral(vbCrLf & "</div>" & vbCrLf))
            Return containerPanel
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal owner As interface_base_usercontrols_companyinfo_ascx)
            Dim accessor As IParserAccessor = owner
            accessor.AddParsedSubObject(BuildPanelContainer())
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub

    End Class

End Namespace
