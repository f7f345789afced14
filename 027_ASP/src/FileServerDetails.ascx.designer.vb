Option Strict On
Option Explicit On


Namespace ASP

<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_fileserverdetails_ascx
    Inherits Web.Base.FileServerDetails

    Private Shared __initialized As Boolean

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/FileServerDetails.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,System.Web.Profile.DefaultProfile)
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
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildTabFileServerInfo() As Telerik.Web.UI.RadTab
        Dim tab As New Telerik.Web.UI.RadTab()
        TabFileServerInfo = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "File Server Settings"
        tab.PageViewID = "PageViewFileServerInformation"
        CType(tab, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabFileServerInfo")
        Return tab
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub BuildTabs(ByVal tabs As Telerik.Web.UI.RadTabCollection)
        Dim tab As Telerik.Web.UI.RadTab = BuildTabFileServerInfo()
        tabs.Add(tab)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildRadTabStripFileServerDetails() As Telerik.Web.UI.RadTabStrip
        Dim tabStrip As New Telerik.Web.UI.RadTabStrip()
        RadTabStripFileServerDetails = tabStrip
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripFileServerDetails"
        tabStrip.MultiPageID = "RadMultiPageFileServerDetails"
        tabStrip.SelectedIndex = 0
        tabStrip.Visible = True
        BuildTabs(tabStrip.Tabs)
        Return tabStrip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = toolBar
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.ID = "TabToolBar1"
        Return toolBar
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildLabelName() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelName = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelName"
        label.Text = "Name:"
        label.EnableViewState = False
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildTextBoxName() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxName = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxName"
        textBox.ToolTip = "The file server's name."
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildRequiredFieldValidatorName() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim validator As New SolneZa.SDK.Web.UI.RequiredFieldValidator()
        RequiredFieldValidatorName = validator
        validator.ApplyStyleSheetSkin(Me.Page)
        validator.ID = "RequiredFieldValidatorName"
        validator.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        validator.ControlToValidate = "TextBoxName"
        validator.ValidationGroup = "FileServer"
        validator.ErrorMessage = "The file server's name is required."
        validator.SetFocusOnError = True
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildLabelFtpIp() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelFtpIp = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelFtpIp"
        label.Text = "FTP IP:"
        label.EnableViewState = False
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildTextBoxFtpIp() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxFtpIp = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxFtpIp"
        textBox.ToolTip = "The file server's IP or hostname."
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildRequiredFieldValidatorFtpIp() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim validator As New SolneZa.SDK.Web.UI.RequiredFieldValidator()
        RequiredFieldValidatorFtpIp = validator
        validator.ApplyStyleSheetSkin(Me.Page)
        validator.ID = "RequiredFieldValidatorFtpIp"
        validator.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        validator.ControlToValidate = "TextBoxFtpIp"
        validator.ValidationGroup = "FileServer"
        validator.ErrorMessage = "The file server's IP is required."
        validator.SetFocusOnError = True
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildLabelFtpPort() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelFtpPort = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelFtpPort"
        label.EnableViewState = False
        label.Text = "FTP Port:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildNumericTextBoxFtpPort() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim numericTextBox As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxFtpPort = numericTextBox
        numericTextBox.SkinID = "NumericTextBoxUInt"
        numericTextBox.ApplyStyleSheetSkin(Me.Page)
        numericTextBox.ID = "NumericTextBoxFtpPort"
        numericTextBox.Value = 21.0
        Return numericTextBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildLabelFtpUser() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelFtpUser = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelFtpUser"
        label.EnableViewState = False
        label.Text = "FTP User:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildTextBoxFtpUser() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxFtpUser = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxFtpUser"
        textBox.ToolTip = "Specify the ftp login."
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildLabelFtpPassword() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelFtpPassword = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelFtpPassword"
        label.EnableViewState = False
        label.Text = "FTP Password:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildTextBoxFtpPassword() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxFtpPassword = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxFtpPassword"
        textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
        textBox.ToolTip = "Specify the ftp password."
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildCheckBoxCaseSensitive() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxCaseSensitive = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCaseSensitive"
        checkBox.Checked = True
        checkBox.Text = "File system is case sensitive"
        checkBox.ToolTip = "Specifies if the FTP server's file system is case sensitive."
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildPlaceHolderUserControls() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderUserControls = placeHolder
        placeHolder.ID = "PlaceHolderUserControls"
        Return placeHolder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildRecordInformation1() As interface_base_usercontrols_recordinformation_ascx
        Dim recordInformation As New interface_base_usercontrols_recordinformation_ascx()
        RecordInformation1 = recordInformation
        recordInformation.InitializeAsUserControl(Me.Page)
        recordInformation.ID = "RecordInformation1"
        Return recordInformation
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildPageViewFileServerInformation() As Telerik.Web.UI.RadPageView
        Dim pageView As New Telerik.Web.UI.RadPageView()
        PageViewFileServerInformation = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewFileServerInformation"
        pageView.Selected = True
        Dim parser As System.Web.UI.IParserAccessor = pageView
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildLabelName())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildTextBoxName())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <div class=""Validator"">"))
        parser.AddParsedSubObject(BuildRequiredFieldValidatorName())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildLabelFtpIp())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildTextBoxFtpIp())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <div class=""Validator"">"))
        parser.AddParsedSubObject(BuildRequiredFieldValidatorFtpIp())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</div>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildLabelFtpPort())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildNumericTextBoxFtpPort())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">"))
        parser.AddParsedSubObject(BuildLabelFtpUser())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildTextBoxFtpUser())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">"))
        parser.AddParsedSubObject(BuildLabelFtpPassword())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildTextBoxFtpPassword())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName""></td>" & vbCrLf & "                    <td class=""FieldValue"">"))
        parser.AddParsedSubObject(BuildCheckBoxCaseSensitive())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                "))
        parser.AddParsedSubObject(BuildPlaceHolderUserControls())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        parser.AddParsedSubObject(BuildRecordInformation1())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        "))
        Return pageView
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildRadMultiPageFileServerDetails() As Telerik.Web.UI.RadMultiPage
        Dim multiPage As New Telerik.Web.UI.RadMultiPage()
        RadMultiPageFileServerDetails = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPageFileServerDetails"
        multiPage.SelectedIndex = 0
        Dim parser As System.Web.UI.IParserAccessor = multiPage
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(BuildPageViewFileServerInformation())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Return multiPage
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim panel As New SolneZa.SDK.Web.UI.Panel()
        PanelContainer = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        Dim parser As System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    "))
        parser.AddParsedSubObject(BuildRadTabStripFileServerDetails())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(BuildTabToolBar1())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf))
        parser.AddParsedSubObject(BuildRadMultiPageFileServerDetails())
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf))
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub BuildControlTree(ByVal control As interface_base_usercontrols_fileserverdetails_ascx)
        control.DynamicTabsType = "FileServerDetails"
        control.DynamicTabsTabStrip = "RadTabStripFileServerDetails"
        Dim panel As SolneZa.SDK.Web.UI.Panel = BuildPanelContainer()
        Dim parser As System.Web.UI.IParserAccessor = control
        parser.AddParsedSubObject(panel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
