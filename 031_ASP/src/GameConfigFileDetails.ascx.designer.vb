Imports System.Web.UI

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_gameconfigfiledetails_ascx
        Inherits Global.Web.GameHosting.GameConfigFileDetails

        Private Shared initialized As Boolean

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameConfigFileDetails.ascx"
            If Not initialized Then
                initialized = True
            End If
        End Sub

        '''<summary>
        '''Profile property.
        '''</summary>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
            Dim ctrl As New Global.Telerik.Web.UI.RadAjaxManagerProxy()
            RadAjaxManager1 = ctrl
            ctrl.ID = "RadAjaxManager1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlTabConfigFileInfo() As Global.Telerik.Web.UI.RadTab
            Dim ctrl As New Global.Telerik.Web.UI.RadTab()
            TabConfigFileInfo = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Text = "General Information"
            ctrl.PageViewID = "PageViewConfigurationFileInformation"
            CType(ctrl, IAttributeAccessor).SetAttribute("ID", "TabConfigFileInfo")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlTabConfigFileTemplate() As Global.Telerik.Web.UI.RadTab
            Dim ctrl As New Global.Telerik.Web.UI.RadTab()
            TabConfigFileTemplate = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            CType(ctrl, IAttributeAccessor).SetAttribute("ID", "TabConfigFileTemplate")
            ctrl.Text = "Template"
            ctrl.PageViewID = "PageViewTemplate"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildTabs(ByVal tabs As Global.Telerik.Web.UI.RadTabCollection)
            tabs.Add(BuildControlTabConfigFileInfo())
            tabs.Add(BuildControlTabConfigFileTemplate())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlRadTabStripConfigFileDetails() As Global.Telerik.Web.UI.RadTabStrip
            Dim ctrl As New Global.Telerik.Web.UI.RadTabStrip()
            RadTabStripConfigFileDetails = ctrl
            ctrl.SkinID = "RadTabStrip"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadTabStripConfigFileDetails"
            ctrl.MultiPageID = "RadMultiPageConfigurationFileDetails"
            ctrl.SelectedIndex = 0
            ctrl.ValidationGroup = "ConfigFile"
            BuildTabs(ctrl.Tabs)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "TabToolBar1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLabelRelativePath() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelRelativePath = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelRelativePath"
            ctrl.Text = "Relative Path:"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlTextBoxRelativePath() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxRelativePath = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxRelativePath"
            ctrl.MaxLength = 255
            ctrl.DefaultFocus = True
            ctrl.ToolTip = "The relative path to this config file. Include the file name."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlRequiredFieldValidatorRelativePath() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
            RequiredFieldValidatorRelativePath = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RequiredFieldValidatorRelativePath"
            ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            ctrl.ControlToValidate = "TextBoxRelativePath"
            ctrl.ValidationGroup = "ConfigFile"
            ctrl.ErrorMessage = "The file's relative path is required."
            ctrl.SetFocusOnError = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLabelDescription() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelDescription = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelDescription"
            ctrl.EnableViewState = False
            ctrl.Text = "Description:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlTextBoxDescription() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxDescription = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxDescription"
            ctrl.MaxLength = 255
            ctrl.ToolTip = "A description for this config file."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLabelViewOrder() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelViewOrder = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelViewOrder"
            ctrl.EnableViewState = False
            ctrl.Text = "View Order:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlNumericTextBoxViewOrder() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxViewOrder = ctrl
            ctrl.SkinID = "NumericTextBoxUInt"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxViewOrder"
            ctrl.Value = New Double?(0.0R)
            ctrl.ToolTip = "Set the order in which the config file is shown. Config files that have the same view order will be ordered by relative path."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlCheckBoxEnableConfigurationEditor() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxEnableConfigurationEditor = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxEnableConfigurationEditor"
            ctrl.Text = "Enable the configuration editor"
            ctrl.ToolTip = "Specify if the configuration editor will be available for this file. To create the editor select the Configuration Editor icon."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlCheckBoxReadValues() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxReadValues = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxReadValues"
            ctrl.Text = "Read variable values from file"
            ctrl.ToolTip = "Specify if the variables will be read back from the file after when loading the configuration editor. Not all item types or file formats are compatible."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlCheckBoxHideFilePath() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxHideFilePath = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxHideFilePath"
            ctrl.Text = "Hide file path"
            ctrl.ToolTip = "Specify if the file's path should be hidden. If checked only the file name will be shown."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlCheckBoxHideVariablesMessage() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxHideVariablesMessage = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxHideVariablesMessage"
            ctrl.Text = "Hide 'Variables could not be read' message"
            ctrl.ToolTip = "Specify if the error message 'The following variables could not be read' should not be shown in the config editor."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLabelFileEncoding() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelFileEncoding = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelFileEncoding"
            ctrl.EnableViewState = False
            ctrl.Text = "File Encoding:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlDropDownListEncoding() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
            DropDownListEncoding = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListEncoding"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlCheckBoxUpdateAutomatically() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxUpdateAutomatically = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxUpdateAutomatically"
            ctrl.Text = "Update slots, IP, ports and other settings automatically"
            ctrl.ToolTip = "Specify if the slots and other settings are updated automatically when changed in service settings or with the billing API."
            ctrl.Checked = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlRecordInformation1() As interface_base_usercontrols_recordinformation_ascx
            Dim ctrl As New interface_base_usercontrols_recordinformation_ascx()
            RecordInformation1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "RecordInformation1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlPanelInfoContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelInfoContainer = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelInfoContainer"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" &
                vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""FieldName"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlLabelRelativePath())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "                <td class=""FieldValue"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlTextBoxRelativePath())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""Validator"">"))
            parser.AddParsedSubObject(BuildControlRequiredFieldValidatorRelativePath())
            parser.AddParsedSubObject(New LiteralControl("</div>" &
                vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""FieldName"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlLabelDescription())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "                <td class=""FieldValue"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlTextBoxDescription())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""FieldName"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlLabelViewOrder())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "                <td class=""FieldValue"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlNumericTextBoxViewOrder())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""FieldName""></td>" &
                vbCrLf & "                <td class=""FieldValue"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlCheckBoxEnableConfigurationEditor())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""FieldName""></td>" &
                vbCrLf & "                <td class=""FieldValue"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlCheckBoxReadValues())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""FieldName""></td>" &
                vbCrLf & "                <td class=""FieldValue"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlCheckBoxHideFilePath())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""FieldName""></td>" &
                vbCrLf & "                <td class=""FieldValue"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlCheckBoxHideVariablesMessage())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""FieldName"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlLabelFileEncoding())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "                <td class=""FieldValue"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlDropDownListEncoding())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""FieldName""></td>" &
                vbCrLf & "                <td class=""FieldValue"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlCheckBoxUpdateAutomatically())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "            "))
            parser.AddParsedSubObject(BuildControlRecordInformation1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" &
                vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "        </table>" &
                vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlPageViewConfigurationFileInformation() As Global.Telerik.Web.UI.RadPageView
            Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
            PageViewConfigurationFileInformation = ctrl
            ctrl.SkinID = "RadPageView"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PageViewConfigurationFileInformation"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildControlPanelInfoContainer())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlLabelTemplateVariables() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelTemplateVariables = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelTemplateVariables"
            ctrl.EnableViewState = False
            ctrl.Text = "Variables:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlVariables1() As interface_base_usercontrols_objectselection_variables_ascx
            Dim ctrl As New interface_base_usercontrols_objectselection_variables_ascx()
            Variables1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "Variables1"
            ctrl.ToolTip = "The variables available for this template."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlHyperLinkInsertTemplate() As Global.SolneZa.SDK.Web.UI.HyperLink
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.HyperLink()
            HyperLinkInsertTemplate = ctrl
            ctrl.SkinID = "HyperLinkCommand"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "HyperLinkInsertTemplate"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("[ Insert ]"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlCodeEditor1() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            CodeEditor1 = ctrl
            ctrl.SkinID = "TextAreaLargeScript"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CodeEditor1"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlPageViewTemplate() As Global.Telerik.Web.UI.RadPageView
            Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
            PageViewTemplate = ctrl
            ctrl.SkinID = "RadPageView"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PageViewTemplate"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "overflow:hidden;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""SolneZa_MaxSize"" width=""100%"">" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" &
                vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""FieldName"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlLabelTemplateVariables())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "                <td class=""FieldValue"" style=""width: 100%"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlVariables1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlHyperLinkInsertTemplate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "            <tr>" &
                vbCrLf & "                <td class=""Centered SolneZa_Padding SolneZa_MaxSize Top"" colspan=""2"">" &
                vbCrLf & "                    "))
            parser.AddParsedSubObject(BuildControlCodeEditor1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
                vbCrLf & "            </tr>" &
                vbCrLf & "        </table>" &
                vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlRadMultiPageConfigurationFileDetails() As Global.Telerik.Web.UI.RadMultiPage
            Dim ctrl As New Global.Telerik.Web.UI.RadMultiPage()
            RadMultiPageConfigurationFileDetails = ctrl
            ctrl.SkinID = "RadMultiPage"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadMultiPageConfigurationFileDetails"
            ctrl.SelectedIndex = 0
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildControlPageViewConfigurationFileInformation())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildControlPageViewTemplate())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelContainer = ctrl
            ctrl.SkinID = "Panel"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelContainer"
            ctrl.IsHeaderContainer = True
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div>" & vbCrLf & "    "))
            parser.AddParsedSubObject(BuildControlRadTabStripConfigFileDetails())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            parser.AddParsedSubObject(BuildControlTabToolBar1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf))
            parser.AddParsedSubObject(BuildControlRadMultiPageConfigurationFileDetails())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</div>" & vbCrLf))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
            Dim ctrl As New Global.Telerik.Web.UI.RadScriptBlock()
            RadScriptBlock1 = ctrl
            ctrl.ID = "RadScriptBlock1"
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderRadScriptBlock1))
            Return ctrl
        End Function

        Private Sub RenderRadScriptBlock1(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
            writer.Write(vbCrLf & "<script type=""text/javascript"">" &
                vbCrLf & "    function scriptTabSelected() {" &
                vbCrLf & "        SolneZa.LayoutManager.fixTableBodyHeight('")
            writer.Write(CodeEditor1.ClientID)
            writer.Write("');" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal container As interface_gamehosting_usercontrols_gameconfigfiledetails_ascx)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(BuildControlRadAjaxManager1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(BuildControlPanelContainer())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(BuildControlRadScriptBlock1())
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
