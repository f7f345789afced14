Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_gameupdatedetails_ascx
    Inherits Global.Web.GameHosting.GameUpdateDetails

    Private Shared __initialized As Boolean

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameUpdateDetails.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManagerProxy
        Dim proxy As New Telerik.Web.UI.RadAjaxManagerProxy()
        RadAjaxManager1 = proxy
        proxy.ID = "RadAjaxManager1"
        Return proxy
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & vbCrLf)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTabUpdateInfo() As Telerik.Web.UI.RadTab
        Dim tab As New Telerik.Web.UI.RadTab()
        TabUpdateInfo = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "General Information"
        tab.PageViewID = "PageViewUpdateInformation"
        DirectCast(tab, IAttributeAccessor).SetAttribute("ID", "TabUpdateInfo")
        tab.Visible = False
        Return tab
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal tabs As Telerik.Web.UI.RadTabCollection)
        Dim tab As Telerik.Web.UI.RadTab = Me.__BuildControlTabUpdateInfo()
        tabs.Add(tab)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripUpdateDetails() As Telerik.Web.UI.RadTabStrip
        Dim tabStrip As New Telerik.Web.UI.RadTabStrip()
        RadTabStripUpdateDetails = tabStrip
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripUpdateDetails"
        tabStrip.MultiPageID = "RadMultiPageUpdateDetails"
        tabStrip.SelectedIndex = 0
        tabStrip.ValidationGroup = "Update"
        Me.__BuildControl__control4(tabStrip.Tabs)
        Return tabStrip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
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
    Private Function __BuildControl__control6() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelUpdateName() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelUpdateName = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelUpdateName"
        label.Text = "Name:"
        label.EnableViewState = False
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxUpdateName() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxUpdateName = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxUpdateName"
        textBox.MaxLength = 100
        textBox.DefaultFocus = True
        textBox.ToolTip = "This update's name."
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    <div class=""Validator"">")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidatorUpdateName() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim validator As New SolneZa.SDK.Web.UI.RequiredFieldValidator()
        RequiredFieldValidatorUpdateName = validator
        validator.ApplyStyleSheetSkin(Me.Page)
        validator.ID = "RequiredFieldValidatorUpdateName"
        validator.Display = ValidatorDisplay.Dynamic
        validator.ControlToValidate = "TextBoxUpdateName"
        validator.ValidationGroup = "Update"
        validator.ErrorMessage = "The update name is required."
        validator.SetFocusOnError = True
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        Dim literal As New LiteralControl("</div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelImageUrl() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelImageUrl = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelImageUrl"
        label.Text = "Image Url:"
        label.EnableViewState = False
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControl__control15())
        parser.AddParsedSubObject(Me.__BuildControlLabelImageUrl())
        parser.AddParsedSubObject(Me.__BuildControl__control16())
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxImageUrl() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxImageUrl = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxImageUrl"
        textBox.MaxLength = 256
        textBox.DefaultFocus = True
        textBox.ToolTip = "Set an image for this mod."
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControl__control18())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxImageUrl())
        parser.AddParsedSubObject(Me.__BuildControl__control19())
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = Me.__BuildControl__control14()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control17()
        cells.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRImageUrl() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRImageUrl = row
        row.Visible = False
        row.ID = "TRImageUrl"
        Me.__BuildControl__control13(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelUpdateGroup() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelUpdateGroup = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelUpdateGroup"
        label.Text = "Group Name:"
        label.EnableViewState = False
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxUpdateGroup() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxUpdateGroup = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxUpdateGroup"
        textBox.MaxLength = 100
        textBox.ToolTip = "If you want to group the updates, enter the name of the group."
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"" valign=""top"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelComments() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelComments = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelComments"
        label.EnableViewState = False
        label.Text = "Comments:"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxComments() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxComments = textBox
        textBox.SkinID = "TextAreaWrap"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxComments"
        textBox.TextMode = TextBoxMode.MultiLine
        textBox.ToolTip = "Comments for this update."
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelWinFile() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelWinFile = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelWinFile"
        label.Text = "Windows File or URL:"
        label.EnableViewState = False
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxWinFile() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxWinFile = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxWinFile"
        textBox.MaxLength = 255
        textBox.ToolTip = "The file that will be extracted for Windows game servers. If the update doesn't require a file set the value to none. If left blank, the update is not supported on Windows. The file should be placed in GameFiles\GameForlder\TCA.Updates\. To specify a different save name for the URL separate the save name with a space like this: http://downloadserer/file savename."
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelLinFile() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelLinFile = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelLinFile"
        label.Text = "Linux File or URL:"
        label.EnableViewState = False
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxLinFile() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxLinFile = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxLinFile"
        textBox.MaxLength = 255
        textBox.ToolTip = "The file that will be extracted for Linux game servers. If the update doesn't require a file set the value to none. If left blank, the update is not supported on Linux. The file should be placed in GameFiles\GameForlder\TCA.Updates\. To specify a different save name for the URL separate the save name with a space like this: http://downloadserer/file savename."
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelExtractPath() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelExtractPath = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelExtractPath"
        label.Text = "Extract Path:"
        label.EnableViewState = False
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxExtractPath() As SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxExtractPath = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxExtractPath"
        textBox.MaxLength = 255
        textBox.ToolTip = "The relative path where the file will be extracted."
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName""></td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxInstalledByDefault() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxInstalledByDefault = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxInstalledByDefault"
        checkBox.Text = "Installed by default"
        checkBox.ToolTip = "Specify if the update is included in the default game installation. Only one update can have this option checked."
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName""></td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxReinstallable() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxReinstallable = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxReinstallable"
        checkBox.Text = "Reinstallable"
        checkBox.ToolTip = "Specify if the update can be applied again even if it is already installed."
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName""></td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxUserAccess() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.Checked = True
        checkBox.ID = "CheckBoxUserAccess"
        checkBox.Text = "User access"
        checkBox.ToolTip = "Specify if the update can installed by the user."
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName""></td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxResellerAccess() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.Checked = True
        checkBox.ID = "CheckBoxResellerAccess"
        checkBox.Text = "Reseller access"
        checkBox.ToolTip = "Specify if the update can installed by the reseller."
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName""></td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubAdminAccess() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.Checked = True
        checkBox.ID = "CheckBoxSubAdminAccess"
        checkBox.Text = "Subadmin access"
        checkBox.ToolTip = "Specify if the update can installed by the subadmin."
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Return literal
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
    Private Function __BuildControl__control36() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxViewOrder() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim numericTextBox As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxViewOrder = numericTextBox
        numericTextBox.SkinID = "NumericTextBoxMinMaxInt"
        numericTextBox.ApplyStyleSheetSkin(Me.Page)
        numericTextBox.ID = "NumericTextBoxViewOrder"
        numericTextBox.Value = New Double?(0.0R)
        numericTextBox.ToolTip = "Set the order in which the update is shown. Updates that have the same view order will be ordered by name."
        Return numericTextBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRecordInformation1() As interface_base_usercontrols_recordinformation_ascx
        Dim recordInformation As New interface_base_usercontrols_recordinformation_ascx()
        RecordInformation1 = recordInformation
        recordInformation.InitializeAsUserControl(Me.Page)
        recordInformation.ID = "RecordInformation1"
        Return recordInformation
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelInfoContainer() As SolneZa.SDK.Web.UI.Panel
        Dim panel As New SolneZa.SDK.Web.UI.Panel()
        PanelInfoContainer = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelInfoContainer"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(Me.__BuildControl__control9())
        parser.AddParsedSubObject(Me.__BuildControlLabelUpdateName())
        parser.AddParsedSubObject(Me.__BuildControl__control10())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxUpdateName())
        parser.AddParsedSubObject(Me.__BuildControl__control11())
        parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorUpdateName())
        parser.AddParsedSubObject(Me.__BuildControl__control12())
        parser.AddParsedSubObject(Me.__BuildControlTRImageUrl())
        parser.AddParsedSubObject(Me.__BuildControl__control20())
        parser.AddParsedSubObject(Me.__BuildControlLabelUpdateGroup())
        parser.AddParsedSubObject(Me.__BuildControl__control21())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxUpdateGroup())
        parser.AddParsedSubObject(Me.__BuildControl__control22())
        parser.AddParsedSubObject(Me.__BuildControlLabelComments())
        parser.AddParsedSubObject(Me.__BuildControl__control23())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxComments())
        parser.AddParsedSubObject(Me.__BuildControl__control24())
        parser.AddParsedSubObject(Me.__BuildControlLabelWinFile())
        parser.AddParsedSubObject(Me.__BuildControl__control25())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxWinFile())
        parser.AddParsedSubObject(Me.__BuildControl__control26())
        parser.AddParsedSubObject(Me.__BuildControlLabelLinFile())
        parser.AddParsedSubObject(Me.__BuildControl__control27())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxLinFile())
        parser.AddParsedSubObject(Me.__BuildControl__control28())
        parser.AddParsedSubObject(Me.__BuildControlLabelExtractPath())
        parser.AddParsedSubObject(Me.__BuildControl__control29())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxExtractPath())
        parser.AddParsedSubObject(Me.__BuildControl__control30())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxInstalledByDefault())
        parser.AddParsedSubObject(Me.__BuildControl__control31())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxReinstallable())
        parser.AddParsedSubObject(Me.__BuildControl__control32())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxUserAccess())
        parser.AddParsedSubObject(Me.__BuildControl__control33())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxResellerAccess())
        parser.AddParsedSubObject(Me.__BuildControl__control34())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxSubAdminAccess())
        parser.AddParsedSubObject(Me.__BuildControl__control35())
        parser.AddParsedSubObject(Me.__BuildControlLabelViewOrder())
        parser.AddParsedSubObject(Me.__BuildControl__control36())
        parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxViewOrder())
        parser.AddParsedSubObject(Me.__BuildControl__control37())
        parser.AddParsedSubObject(Me.__BuildControlRecordInformation1())
        parser.AddParsedSubObject(Me.__BuildControl__control38())
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewUpdateInformation() As Telerik.Web.UI.RadPageView
        Dim pageView As New Telerik.Web.UI.RadPageView()
        PageViewUpdateInformation = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewUpdateInformation"
        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(Me.__BuildControl__control8())
        parser.AddParsedSubObject(Me.__BuildControlPanelInfoContainer())
        parser.AddParsedSubObject(Me.__BuildControl__control39())
        Return pageView
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageUpdateDetails() As Telerik.Web.UI.RadMultiPage
        Dim multiPage As New Telerik.Web.UI.RadMultiPage()
        RadMultiPageUpdateDetails = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPageUpdateDetails"
        multiPage.SelectedIndex = 0
        Dim parser As IParserAccessor = multiPage
        parser.AddParsedSubObject(Me.__BuildControl__control7())
        parser.AddParsedSubObject(Me.__BuildControlPageViewUpdateInformation())
        parser.AddParsedSubObject(Me.__BuildControl__control40())
        Return multiPage
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "</div>" & vbCrLf)
        Return literal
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
        parser.AddParsedSubObject(Me.__BuildControl__control3())
        parser.AddParsedSubObject(Me.__BuildControlRadTabStripUpdateDetails())
        parser.AddParsedSubObject(Me.__BuildControl__control5())
        parser.AddParsedSubObject(Me.__BuildControlTabToolBar1())
        parser.AddParsedSubObject(Me.__BuildControl__control6())
        parser.AddParsedSubObject(Me.__BuildControlRadMultiPageUpdateDetails())
        parser.AddParsedSubObject(Me.__BuildControl__control41())
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal ctrl As interface_gamehosting_usercontrols_gameupdatedetails_ascx)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.__BuildControlRadAjaxManager1())
        parser.AddParsedSubObject(Me.__BuildControl__control2())
        parser.AddParsedSubObject(Me.__BuildControlPanelContainer())
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
