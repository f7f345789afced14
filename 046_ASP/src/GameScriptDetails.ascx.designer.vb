Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_gamescriptdetails_ascx
    Inherits Global.Web.GameHosting.GameScriptDetails

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameScriptDetails.ascx"
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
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

    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral2() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral3() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlTabGameScript() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        TabGameScript = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        CType(tab, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabGameScript")
        tab.Text = "Game Script"
        tab.PageViewID = "PageViewGameScript"
        tab.Visible = False
        Return tab
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub BuildControlTabs(ByVal tabs As Global.Telerik.Web.UI.RadTabCollection)
        Dim tab As Global.Telerik.Web.UI.RadTab = BuildControlTabGameScript()
        tabs.Add(tab)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlRadTabStripConfigFileDetails() As Global.Telerik.Web.UI.RadTabStrip
        Dim tabStrip As New Global.Telerik.Web.UI.RadTabStrip()
        RadTabStripConfigFileDetails = tabStrip
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripConfigFileDetails"
        tabStrip.MultiPageID = "RadMultiPageGameScriptDetails"
        tabStrip.SelectedIndex = 0
        BuildControlTabs(tabStrip.Tabs)
        Return tabStrip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral5() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = toolBar
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.ID = "TabToolBar1"
        Return toolBar
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral6() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer""></td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLabelOperatngStem() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelOperatngStem = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelOperatngStem"
        label.EnableViewState = False
        label.Text = "Operating System:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral7() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlDropDownOperatingSystem() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownOperatingSystem = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownOperatingSystem"
        dropDown.EnumAssembly = "SolneZa.SDK"
        dropDown.EnumType = "SolneZa.SDK.Resources.Objects.OperatingSystem"
        dropDown.ToolTip = "The operating system where this script can be executed."
        Return dropDown
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral8() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLabelDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelDescription = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelDescription"
        label.EnableViewState = False
        label.Text = "Description:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral9() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlTextBoxDescription() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxDescription = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxDescription"
        textBox.DefaultFocus = True
        textBox.MaxLength = 255
        textBox.ToolTip = "The description that will be used to identify this script."
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral10() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <div class=""Validator"">")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlRequiredFieldValidatorDescription() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim validator As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
        RequiredFieldValidatorDescription = validator
        validator.ApplyStyleSheetSkin(Me.Page)
        validator.ID = "RequiredFieldValidatorDescription"
        validator.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        validator.ControlToValidate = "TextBoxDescription"
        validator.ValidationGroup = "Script"
        validator.ErrorMessage = "The script's description is required."
        validator.SetFocusOnError = True
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral11() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("</div>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLabelScriptEngine() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelScriptEngine = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelScriptEngine"
        label.EnableViewState = False
        label.Text = "Script Engine:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral12() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlDropDownListScriptEngines() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListScriptEngines = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownListScriptEngines"
        dropDown.DataTextField = "Name"
        dropDown.DataValueField = "ScriptEngineId"
        dropDown.ToolTip = "The type of script that you want to create."
        Return dropDown
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral13() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLabelExecutionOrder() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelExecutionOrder = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelExecutionOrder"
        label.EnableViewState = False
        label.Text = "Order:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral14() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlNumericTextBoxExecutionOrder() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim numericTextBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxExecutionOrder = numericTextBox
        numericTextBox.SkinID = "NumericTextBoxUInt"
        numericTextBox.ApplyStyleSheetSkin(Me.Page)
        numericTextBox.ID = "NumericTextBoxExecutionOrder"
        numericTextBox.Value = New Double?(0.0)
        numericTextBox.ToolTip = "Set the order in which the script will be executed."
        Return numericTextBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral15() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLabelEvent() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelEvent = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelEvent"
        label.EnableViewState = False
        label.Text = "Event:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral16() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlDropDownListServiceEvent() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListServiceEvent = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownListServiceEvent"
        dropDown.EnumAssembly = "SolneZa.GameHosting.SDK"
        dropDown.EnumType = "SolneZa.GameHosting.SDK.Resources.Objects.ServiceEvent"
        dropDown.ToolTip = "The event when the script will  be executed."
        dropDown.AutoPostBack = True
        Return dropDown
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral17() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlCheckBoxIgnoreExecutionErrors() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxIgnoreExecutionErrors = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxIgnoreExecutionErrors"
        checkBox.Checked = True
        checkBox.Text = "Ignore execution errors"
        checkBox.ToolTip = "Specify if the process will continue if there is an error in the script. It is recommended to leave this option enabled unless the script is intended to cancel the process."
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral18() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral19() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlCheckboxAllowScheduling() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckboxAllowScheduling = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckboxAllowScheduling"
        checkBox.Text = "Allow scheduling"
        checkBox.ToolTip = "The execution of the script can be scheduled by the user. The game's 'Scheduled Script' feature permission is required."
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral20() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlCheckboxSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckboxSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckboxSubAdminAccess"
        checkBox.Text = "Sub admin access"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral21() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLabelIntervalLimit() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelIntervalLimit = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelIntervalLimit"
        label.EnableViewState = False
        label.Text = "Interval Limit:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral22() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlNumericTextBoxScheduledTasksIntervalLimit() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim numericTextBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxScheduledTasksIntervalLimit = numericTextBox
        numericTextBox.SkinID = "NumericTextBoxUInt"
        numericTextBox.ApplyStyleSheetSkin(Me.Page)
        numericTextBox.ID = "NumericTextBoxScheduledTasksIntervalLimit"
        numericTextBox.EmptyMessage = "0"
        numericTextBox.ToolTip = "Specify the minimum repeat interval for a task that is allowed. Value is in minutes. Set to 0 to use the game's default settings."
        Return numericTextBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral23() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldName""></td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlCheckboxResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckboxResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckboxResellerAccess"
        checkBox.Text = "Reseller access"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral24() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlCheckboxPromptVariables() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckboxPromptVariables = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckboxPromptVariables"
        checkBox.Text = "Prompt for variable values"
        checkBox.ToolTip = "Ask for variable values before executing the script. Only variables with 'Script parameter' checked will be prompted."
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral25() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlCheckboxUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckboxUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckboxUserAccess"
        checkBox.Text = "User access"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral26() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            " & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlCheckboxStopService() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckboxStopService = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckboxStopService"
        checkBox.Text = "Stop service before executing"
        checkBox.ToolTip = "Stop the service before executing the script. The service will be started after the script is executed."
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral27() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlCheckboxServerOwnerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckboxServerOwnerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckboxServerOwnerAccess"
        checkBox.Text = "Server owner access"
        checkBox.ToolTip = "If the user owns the server where the service is located he will be able to execute the script."
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral28() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLabelName() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelName = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelName"
        label.EnableViewState = False
        label.Text = "Name:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral29() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlTextBoxName() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxName = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxName"
        textBox.ToolTip = "The name of the custom action or icon."
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral30() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            " & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral31() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLabelImageUrl() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelImageUrl = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelImageUrl"
        label.EnableViewState = False
        label.Text = "Icon URL:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral32() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlTextBoxImageUrl() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxImageUrl = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxImageUrl"
        textBox.ToolTip = "The url to the icon's image. The image's size should be 64x64 pixels. If the url is not specified the default icon will be used."
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral33() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            <div class=""Validator"">")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlRegularExpressionValidatorIconUrl() As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
        Dim validator As New Global.SolneZa.SDK.Web.UI.RegularExpressionValidator()
        RegularExpressionValidatorIconUrl = validator
        validator.ApplyStyleSheetSkin(Me.Page)
        validator.ID = "RegularExpressionValidatorIconUrl"
        validator.ControlToValidate = "TextBoxImageUrl"
        validator.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        validator.ValidationExpression = "([\w]|http:\/\/|https:\/\/|\/|~\/)(\w+:{0,1}\w*@)?(\S+)(:[0-9]+)?(\/|\/([\w#!:.?+=&%@!\-\/]))?"
        validator.ValidationGroup = "Script"
        validator.ErrorMessage = "The icon url is not valid."
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral34() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("</div></td>" & vbCrLf & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLabelOutputFilters() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelOutputFilters = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelOutputFilters"
        label.EnableViewState = False
        label.Text = "Output Filters:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral35() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlTextBoxOutputFilters() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxOutputFilters = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxOutputFilters"
        textBox.ToolTip = "Enter filters separated by ','. Lines containing the specified values will not be shown in the script's output."
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral36() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlPlaceHolderCustomIcon() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderCustomIcon = placeHolder
        placeHolder.ID = "PlaceHolderCustomIcon"
        placeHolder.Visible = False
        Dim parser As Global.System.Web.UI.IParserAccessor = placeHolder
        parser.AddParsedSubObject(BuildControlLiteral31())
        parser.AddParsedSubObject(BuildControlLabelImageUrl())
        parser.AddParsedSubObject(BuildControlLiteral32())
        parser.AddParsedSubObject(BuildControlTextBoxImageUrl())
        parser.AddParsedSubObject(BuildControlLiteral33())
        parser.AddParsedSubObject(BuildControlRegularExpressionValidatorIconUrl())
        parser.AddParsedSubObject(BuildControlLiteral34())
        parser.AddParsedSubObject(BuildControlLabelOutputFilters())
        parser.AddParsedSubObject(BuildControlLiteral35())
        parser.AddParsedSubObject(BuildControlTextBoxOutputFilters())
        parser.AddParsedSubObject(BuildControlLiteral36())
        Return placeHolder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlPlaceHolderCustomEvent() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderCustomEvent = placeHolder
        placeHolder.ID = "PlaceHolderCustomEvent"
        placeHolder.Visible = False
        Dim parser As Global.System.Web.UI.IParserAccessor = placeHolder
        parser.AddParsedSubObject(BuildControlLiteral19())
        parser.AddParsedSubObject(BuildControlCheckboxAllowScheduling())
        parser.AddParsedSubObject(BuildControlLiteral20())
        parser.AddParsedSubObject(BuildControlCheckboxSubAdminAccess())
        parser.AddParsedSubObject(BuildControlLiteral21())
        parser.AddParsedSubObject(BuildControlLabelIntervalLimit())
        parser.AddParsedSubObject(BuildControlLiteral22())
        parser.AddParsedSubObject(BuildControlNumericTextBoxScheduledTasksIntervalLimit())
        parser.AddParsedSubObject(BuildControlLiteral23())
        parser.AddParsedSubObject(BuildControlCheckboxResellerAccess())
        parser.AddParsedSubObject(BuildControlLiteral24())
        parser.AddParsedSubObject(BuildControlCheckboxPromptVariables())
        parser.AddParsedSubObject(BuildControlLiteral25())
        parser.AddParsedSubObject(BuildControlCheckboxUserAccess())
        parser.AddParsedSubObject(BuildControlLiteral26())
        parser.AddParsedSubObject(BuildControlCheckboxStopService())
        parser.AddParsedSubObject(BuildControlLiteral27())
        parser.AddParsedSubObject(BuildControlCheckboxServerOwnerAccess())
        parser.AddParsedSubObject(BuildControlLiteral28())
        parser.AddParsedSubObject(BuildControlLabelName())
        parser.AddParsedSubObject(BuildControlLiteral29())
        parser.AddParsedSubObject(BuildControlTextBoxName())
        parser.AddParsedSubObject(BuildControlLiteral30())
        parser.AddParsedSubObject(BuildControlPlaceHolderCustomIcon())
        Return placeHolder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral37() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName""></td>" & vbCrLf & "                    <td class=""FieldValue"">")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlCheckBoxExecuteAsServiceUser() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxExecuteAsServiceUser = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxExecuteAsServiceUser"
        checkBox.Text = "Execute as the service's user"
        checkBox.ToolTip = "Execute the script as the user that runs the service. This only applied to batch/shell scripts."
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral38() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td class=""FieldName"">")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLabelCustomPrompt() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomPrompt = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomPrompt"
        label.Text = "Custom Prompt:"
        label.Visible = False
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral39() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td class=""FieldValue"">")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlTextBoxCustomPrompt() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPrompt = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomPrompt"
        textBox.ToolTip = "Custom message shown when the user clicks on the icon or action."
        textBox.Visible = False
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral40() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral41() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName""></td>" & vbCrLf & "                        <td class=""FieldValue"">")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlCheckBoxMVCPopupWindow() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxMVCPopupWindow = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxMVCPopupWindow"
        checkBox.Checked = True
        checkBox.Text = "Execute script in popup window"
        checkBox.ToolTip = "This option will execute the script in a popup instead of showing the complete console output. When this option is checked you should try to reduce the script's output to only show relevant information."
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral42() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlPlaceHolderMVCPopupWindow() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderMVCPopupWindow = placeHolder
        placeHolder.ID = "PlaceHolderMVCPopupWindow"
        placeHolder.Visible = False
        Dim parser As Global.System.Web.UI.IParserAccessor = placeHolder
        parser.AddParsedSubObject(BuildControlLiteral41())
        parser.AddParsedSubObject(BuildControlCheckBoxMVCPopupWindow())
        parser.AddParsedSubObject(BuildControlLiteral42())
        Return placeHolder
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral43() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer""></td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlPanelHeader() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelHeader = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelHeader"
        Dim parser As Global.System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(BuildControlLiteral3())
        parser.AddParsedSubObject(BuildControlRadTabStripConfigFileDetails())
        parser.AddParsedSubObject(BuildControlLiteral5())
        parser.AddParsedSubObject(BuildControlTabToolBar1())
        parser.AddParsedSubObject(BuildControlLiteral6())
        parser.AddParsedSubObject(BuildControlLabelOperatngStem())
        parser.AddParsedSubObject(BuildControlLiteral7())
        parser.AddParsedSubObject(BuildControlDropDownOperatingSystem())
        parser.AddParsedSubObject(BuildControlLiteral8())
        parser.AddParsedSubObject(BuildControlLabelDescription())
        parser.AddParsedSubObject(BuildControlLiteral9())
        parser.AddParsedSubObject(BuildControlTextBoxDescription())
        parser.AddParsedSubObject(BuildControlLiteral10())
        parser.AddParsedSubObject(BuildControlRequiredFieldValidatorDescription())
        parser.AddParsedSubObject(BuildControlLiteral11())
        parser.AddParsedSubObject(BuildControlLabelScriptEngine())
        parser.AddParsedSubObject(BuildControlLiteral12())
        parser.AddParsedSubObject(BuildControlDropDownListScriptEngines())
        parser.AddParsedSubObject(BuildControlLiteral13())
        parser.AddParsedSubObject(BuildControlLabelExecutionOrder())
        parser.AddParsedSubObject(BuildControlLiteral14())
        parser.AddParsedSubObject(BuildControlNumericTextBoxExecutionOrder())
        parser.AddParsedSubObject(BuildControlLiteral15())
        parser.AddParsedSubObject(BuildControlLabelEvent())
        parser.AddParsedSubObject(BuildControlLiteral16())
        parser.AddParsedSubObject(BuildControlDropDownListServiceEvent())
        parser.AddParsedSubObject(BuildControlLiteral17())
        parser.AddParsedSubObject(BuildControlCheckBoxIgnoreExecutionErrors())
        parser.AddParsedSubObject(BuildControlLiteral18())
        parser.AddParsedSubObject(BuildControlPlaceHolderCustomEvent())
        parser.AddParsedSubObject(BuildControlLiteral37())
        parser.AddParsedSubObject(BuildControlCheckBoxExecuteAsServiceUser())
        parser.AddParsedSubObject(BuildControlLiteral38())
        parser.AddParsedSubObject(BuildControlLabelCustomPrompt())
        parser.AddParsedSubObject(BuildControlLiteral39())
        parser.AddParsedSubObject(BuildControlTextBoxCustomPrompt())
        parser.AddParsedSubObject(BuildControlLiteral40())
        parser.AddParsedSubObject(BuildControlPlaceHolderMVCPopupWindow())
        parser.AddParsedSubObject(BuildControlLiteral43())
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral44() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div style=""display:block;"">" & vbCrLf & "    ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral45() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral46() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlCodeEditor1() As Global.SolneZa.SDK.Web.UI.CodeEditor
        Dim editor As New Global.SolneZa.SDK.Web.UI.CodeEditor()
        CodeEditor1 = editor
        editor.SkinID = "CodeEditor"
        editor.ApplyStyleSheetSkin(Me.Page)
        editor.ID = "CodeEditor1"
        Return editor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral47() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlPageViewGameScript() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As New Global.Telerik.Web.UI.RadPageView()
        PageViewGameScript = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewGameScript"
        pageView.Selected = True
        Dim parser As Global.System.Web.UI.IParserAccessor = pageView
        parser.AddParsedSubObject(BuildControlLiteral46())
        parser.AddParsedSubObject(BuildControlCodeEditor1())
        parser.AddParsedSubObject(BuildControlLiteral47())
        Return pageView
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral48() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlRadMultiPageGameScriptDetails() As Global.Telerik.Web.UI.RadMultiPage
        Dim multiPage As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPageGameScriptDetails = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPageGameScriptDetails"
        multiPage.SelectedIndex = 0
        Dim parser As Global.System.Web.UI.IParserAccessor = multiPage
        parser.AddParsedSubObject(BuildControlLiteral45())
        parser.AddParsedSubObject(BuildControlPageViewGameScript())
        parser.AddParsedSubObject(BuildControlLiteral48())
        Return multiPage
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral49() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "     </div>" & vbCrLf)
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelContainer = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        Dim parser As Global.System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(BuildControlLiteral2())
        parser.AddParsedSubObject(BuildControlPanelHeader())
        parser.AddParsedSubObject(BuildControlLiteral44())
        parser.AddParsedSubObject(BuildControlRadMultiPageGameScriptDetails())
        parser.AddParsedSubObject(BuildControlLiteral49())
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral50() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf)
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLiteral51() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf)
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
        Dim scriptBlock As New Global.Telerik.Web.UI.RadScriptBlock()
        RadScriptBlock1 = scriptBlock
        scriptBlock.ID = "RadScriptBlock1"
        Dim parser As Global.System.Web.UI.IParserAccessor = scriptBlock
        parser.AddParsedSubObject(BuildControlLiteral51())
        Return scriptBlock
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub BuildControlTree(ByVal control As interface_gamehosting_usercontrols_gamescriptdetails_ascx)
        Dim parser As Global.System.Web.UI.IParserAccessor = control
        parser.AddParsedSubObject(BuildControlPanelContainer())
        parser.AddParsedSubObject(BuildControlLiteral50())
        parser.AddParsedSubObject(BuildControlRadScriptBlock1())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
