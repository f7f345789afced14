Option Strict On
Option Explicit On


Namespace ASP

<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_gamecustomvariabledetails_ascx
    Inherits Global.Web.GameHosting.GameCustomVariableDetails

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameCustomVariableDetails.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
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
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,Global.ASP.global_asax)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
        Dim __ctrl As New Global.Telerik.Web.UI.RadAjaxManagerProxy()
        RadAjaxManager1 = __ctrl
        __ctrl.ID = "RadAjaxManager1"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 368, 97, False})
        Return __ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
        Dim helperType As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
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

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 465, 2, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 560, 21, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabCustomVariableInfo() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As New Global.Telerik.Web.UI.RadTab()
        TabCustomVariableInfo = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Text = "Custom Variable"
        __ctrl.PageViewID = "PageViewCustomVariableInformation"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabCustomVariableInfo")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 793, 159, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabParameterOptions() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As New Global.Telerik.Web.UI.RadTab()
        TabParameterOptions = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Text = "Variable Options"
        __ctrl.PageViewID = "PageViewParameterOptions"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabParameterOptions")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 966, 149, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        __ctrl.Add(Me.__BuildControlTabCustomVariableInfo())
        __ctrl.Add(Me.__BuildControlTabParameterOptions())
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripVariableDetails() As Global.Telerik.Web.UI.RadTabStrip
        Dim __ctrl As New Global.Telerik.Web.UI.RadTabStrip()
        RadTabStripVariableDetails = __ctrl
        __ctrl.SkinID = "RadTabStrip"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadTabStripVariableDetails"
        __ctrl.MultiPageID = "RadMultiPageCustomVariableDetails"
        __ctrl.SelectedIndex = 0
        __ctrl.ValidationGroup = "Variable"
        Me.__BuildControl__control4(__ctrl.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 581, 579, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1160, 10, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As Global.ASP.interface_base_usercontrols_tabtoolbar_ascx
        Dim __ctrl As New Global.ASP.interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1170, 50, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1220, 18, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1354, 10, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1476, 14, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1541, 343, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelVariableName() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelVariableName = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelVariableName"
        __ctrl.Text = "Variable Name:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1884, 136, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2020, 110, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxVariableName() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxVariableName = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxVariableName"
        __ctrl.MaxLength = 255
        __ctrl.ToolTip = "The unformatted name of the variable. You should not change the name if this variable is already in use."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2130, 229, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2359, 53, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidatorVariableName() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
        RequiredFieldValidatorVariableName = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RequiredFieldValidatorVariableName"
        __ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ControlToValidate = "TextBoxVariableName"
        __ctrl.ValidationGroup = "Variable"
        __ctrl.ErrorMessage = "The variable's name is required."
        __ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2412, 248, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl("</div>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2660, 66, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName Top"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2802, 108, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDefaultValue() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelDefaultValue = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelDefaultValue"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Default Value:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2910, 136, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3046, 110, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxDefaultValue() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxDefaultValue = __ctrl
        __ctrl.SkinID = "TextArea"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxDefaultValue"
        __ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        __ctrl.ToolTip = "The default value for this variable. For example 'changeme'."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3156, 191, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3347, 242, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxIsNumeric() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxIsNumeric = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxIsNumeric"
        __ctrl.Text = "Is numeric"
        __ctrl.ToolTip = "Indicates if the variable's value should be numeric."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3589, 160, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3749, 80, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3917, 26, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control19())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3895, 53, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3997, 30, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxPreserveValue() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxPreserveValue = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxPreserveValue"
        __ctrl.Text = "Preserve value"
        __ctrl.ToolTip = "Keeps the variable value when the service is reinstalled."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4027, 173, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4200, 26, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control21())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxPreserveValue())
        __parser.AddParsedSubObject(Me.__BuildControl__control22())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3974, 257, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        __ctrl.Add(Me.__BuildControl__control18())
        __ctrl.Add(Me.__BuildControl__control20())
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRPreserveValue() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRPreserveValue = __ctrl
        __ctrl.ID = "TRPreserveValue"
        Me.__BuildControl__control17(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3829, 429, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4364, 26, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control25())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4342, 53, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4444, 30, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxMaxMemory() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxMaxMemory = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxMaxMemory"
        __ctrl.Text = "Max memory"
        __ctrl.ToolTip = "Use the value of this variable for the memory limit in live stats."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4474, 174, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4648, 26, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control27())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxMaxMemory())
        __parser.AddParsedSubObject(Me.__BuildControl__control28())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4421, 258, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        __ctrl.Add(Me.__BuildControl__control24())
        __ctrl.Add(Me.__BuildControl__control26())
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRMaxMemory() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRMaxMemory = __ctrl
        __ctrl.ID = "TRMaxMemory"
        Me.__BuildControl__control23(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4280, 426, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4706, 104, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelViewOrder() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelViewOrder = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelViewOrder"
        __ctrl.EnableViewState = False
        __ctrl.Text = "View Order:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4810, 160, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4970, 110, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxViewOrder() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxViewOrder = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxViewOrder"
        __ctrl.Value = New Double?(0.0R)
        __ctrl.ToolTip = "Set the order in which the variable is shown. Variables that have the same view order will be ordered by name."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5080, 288, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5368, 80, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRecordInformation1() As Global.ASP.interface_base_usercontrols_recordinformation_ascx
        Dim __ctrl As New Global.ASP.interface_base_usercontrols_recordinformation_ascx()
        RecordInformation1 = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "RecordInformation1"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5448, 86, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderCustomVariableFields() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderCustomVariableFields = __ctrl
        __ctrl.ID = "PlaceHolderCustomVariableFields"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control13())
        __parser.AddParsedSubObject(Me.__BuildControlLabelDefaultValue())
        __parser.AddParsedSubObject(Me.__BuildControl__control14())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxDefaultValue())
        __parser.AddParsedSubObject(Me.__BuildControl__control15())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxIsNumeric())
        __parser.AddParsedSubObject(Me.__BuildControl__control16())
        __parser.AddParsedSubObject(Me.__BuildControlTRPreserveValue())
        __parser.AddParsedSubObject(Me.__BuildControlTRMaxMemory())
        __parser.AddParsedSubObject(Me.__BuildControl__control29())
        __parser.AddParsedSubObject(Me.__BuildControlLabelViewOrder())
        __parser.AddParsedSubObject(Me.__BuildControl__control30())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxViewOrder())
        __parser.AddParsedSubObject(Me.__BuildControl__control31())
        __parser.AddParsedSubObject(Me.__BuildControlRecordInformation1())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2726, 2835, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5561, 197, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelVarInfo() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelVarInfo = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelVarInfo"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control9())
        __parser.AddParsedSubObject(Me.__BuildControlLabelVariableName())
        __parser.AddParsedSubObject(Me.__BuildControl__control10())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxVariableName())
        __parser.AddParsedSubObject(Me.__BuildControl__control11())
        __parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorVariableName())
        __parser.AddParsedSubObject(Me.__BuildControl__control12())
        __parser.AddParsedSubObject(Me.__BuildControlPlaceHolderCustomVariableFields())
        __parser.AddParsedSubObject(Me.__BuildControl__control32())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1490, 4287, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5777, 10, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewCustomVariableInformation() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageViewCustomVariableInformation = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewCustomVariableInformation"
        __ctrl.Selected = True
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control8())
        __parser.AddParsedSubObject(Me.__BuildControlPanelVarInfo())
        __parser.AddParsedSubObject(Me.__BuildControl__control33())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1364, 4445, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5809, 10, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5906, 14, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5978, 423, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCmdLineParameter() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxCmdLineParameter = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxCmdLineParameter"
        __ctrl.Text = "Commandline parameter"
        __ctrl.ToolTip = "Specify if this variable will act as a commandline parameter."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6401, 220, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6621, 242, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSyncCmdLineParameter() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSyncCmdLineParameter = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxSyncCmdLineParameter"
        __ctrl.Text = "Sync commandline parameter"
        __ctrl.ToolTip = "Specify if this variable will have the same value on all of the game server's custom command lines. For example changing the value of Minecraft's Xmx in one commandline will update all other commandlines."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6863, 372, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7235, 242, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxDisableSpace() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxDisableSpace = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxDisableSpace"
        __ctrl.Text = "Don't add space after commandline parameter"
        __ctrl.ToolTip = "Don't separate this command line parameter with a space."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7477, 233, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7710, 242, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxScriptParameter() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxScriptParameter = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxScriptParameter"
        __ctrl.Text = "Script parameter"
        __ctrl.ToolTip = "Specify if this variable will act as a script parameter."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7952, 209, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8161, 242, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSaveScriptValue() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSaveScriptValue = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxSaveScriptValue"
        __ctrl.Text = "Save script parameter value"
        __ctrl.ToolTip = "Specify if the value entered by the user is saved to the database after the script is executed."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8403, 259, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8662, 80, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8832, 26, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control44())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8810, 53, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8912, 30, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxDockerParameter() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxDockerParameter = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxDockerParameter"
        __ctrl.Text = "Docker parameter"
        __ctrl.ToolTip = "Specify if this variable will act as a docker parameter."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8942, 209, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9151, 26, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control46())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxDockerParameter())
        __parser.AddParsedSubObject(Me.__BuildControl__control47())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8889, 293, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control42(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        __ctrl.Add(Me.__BuildControl__control43())
        __ctrl.Add(Me.__BuildControl__control45())
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRDockerParameter() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRDockerParameter = __ctrl
        __ctrl.ID = "TRDockerParameter"
        Me.__BuildControl__control42(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8742, 467, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9209, 184, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxAdminAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxAdminAccess"
        __ctrl.Text = "Admin access"
        __ctrl.ToolTip = "Specify if administrators are able to set the value of this variable when using the commandline builder/custom script. This allows you to edit parameters that the user can't edit (tickrate, minecraft ram, etc)"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9393, 354, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9747, 242, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSubAdminAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxSubAdminAccess"
        __ctrl.Text = "Sub admin access"
        __ctrl.ToolTip = "Specify if sub administrators are able to set the value of this variable when using the commandline builder/custom script."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9989, 274, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10263, 242, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxResellerAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxResellerAccess"
        __ctrl.Text = "Reseller access"
        __ctrl.ToolTip = "Specify if the reseller is able to set the value of this variable when using the commandline builder/custom script."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10505, 266, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10771, 242, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxUserAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxUserAccess"
        __ctrl.Text = "User access"
        __ctrl.ToolTip = "Specify if the user is able to set the value of this variable when using the commandline builder/custom script."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11013, 254, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11267, 242, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxServerOwnerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxServerOwnerAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxServerOwnerAccess"
        __ctrl.Text = "Server owner access"
        __ctrl.ToolTip = "Specify if the owner of the server where the service is located is able to set the value of this variable when using the commandline builder/custom script."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11509, 313, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11822, 242, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxRequired() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxRequired = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxRequired"
        __ctrl.Text = "Value is required"
        __ctrl.ToolTip = "Specify if the value is required."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12064, 180, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12244, 162, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelRequiredMessage() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelRequiredMessage = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelRequiredMessage"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Required Message:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12406, 175, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12581, 110, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxRequiredMessage() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxRequiredMessage = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxRequiredMessage"
        __ctrl.MaxLength = 255
        __ctrl.ToolTip = "The message shown when the value is required and no value was entered."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12691, 232, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12923, 162, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelItemType() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelItemType = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelItemType"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Item Type:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13085, 161, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13246, 110, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListItemType() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListItemType = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListItemType"
        __ctrl.AutoPostBack = True
        __ctrl.EnumAssembly = "SolneZa.SDK"
        __ctrl.EnumType = "SolneZa.SDK.Resources.Objects.DynamicFormItemType"
        __ctrl.ToolTip = "Select the type of item you want to create."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13356, 372, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13728, 162, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelParentVariable() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelParentVariable = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelParentVariable"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Parent Variable:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 13890, 173, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14063, 110, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListParentVariable() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListParentVariable = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListParentVariable"
        __ctrl.EnableViewState = True
        __ctrl.ToolTip = "This item's parent variable."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14173, 245, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName Top"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14418, 166, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelParentVariableValue() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelParentVariableValue = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelParentVariableValue"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Parent Value:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14584, 175, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14759, 110, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxParentVariableValue() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxParentVariableValue = __ctrl
        __ctrl.SkinID = "TextArea"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxParentVariableValue"
        __ctrl.MaxLength = 255
        __ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        __ctrl.ToolTip = "The value of the parent variable. This item will only be visible if the parent variable has this value."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 14869, 290, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15159, 162, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelItemLabel() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelItemLabel = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelItemLabel"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Label:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15321, 158, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control63() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15479, 110, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxLabel() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxLabel = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxLabel"
        __ctrl.MaxLength = 255
        __ctrl.ToolTip = "The text shown as a label for this item."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15589, 191, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName Top"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15780, 166, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelDescription = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelDescription"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Description:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15946, 166, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16112, 110, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxDescription() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxDescription = __ctrl
        __ctrl.SkinID = "TextArea"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxDescription"
        __ctrl.MaxLength = 255
        __ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        __ctrl.ToolTip = "The text that is shown to the user to describe this item. HTML is allowed."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16222, 253, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16475, 80, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderItemConfig() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderItemConfig = __ctrl
        __ctrl.ID = "PlaceHolderItemConfig"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16555, 137, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16692, 104, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomCmdLineTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomCmdLineTemplate = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCustomCmdLineTemplate"
        __ctrl.Text = "Parameter Template:"
        __ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16796, 150, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16946, 110, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomCmdLineTemplate() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomCmdLineTemplate = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCustomCmdLineTemplate"
        __ctrl.ToolTip = "The template used for this commandline parameter.<br/>Examples:<br/>+set fs_game ![CustomVariableName]<br/>+set fs_game $[DefaultVariableName]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17056, 260, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17316, 242, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSkipIfNotSelected() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSkipIfNotSelected = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxSkipIfNotSelected"
        __ctrl.Text = "Skip if not selected"
        __ctrl.ToolTip = "The variable value and template will be blank if the user doesn't select the command line parameter. This also applies when parameter selection is disabled and the selected value is blank"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17558, 313, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17871, 60, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18008, 104, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCmdLineViewOrder() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCmdLineViewOrder = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCmdLineViewOrder"
        __ctrl.EnableViewState = False
        __ctrl.Text = "View Order:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18112, 167, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18279, 110, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxCmdLineViewOrder() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxCmdLineViewOrder = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxCmdLineViewOrder"
        __ctrl.Value = New Double?(0.0R)
        __ctrl.ToolTip = "Set the order in which the variable is shown. Variables that have the same view order will be ordered by name."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18389, 295, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18684, 60, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderDefaultVariableConfig() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderDefaultVariableConfig = __ctrl
        __ctrl.ID = "PlaceHolderDefaultVariableConfig"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control71())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCmdLineViewOrder())
        __parser.AddParsedSubObject(Me.__BuildControl__control72())
        __parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxCmdLineViewOrder())
        __parser.AddParsedSubObject(Me.__BuildControl__control73())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17931, 838, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18769, 197, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelCmdLineOptions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelCmdLineOptions = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelCmdLineOptions"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control36())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxCmdLineParameter())
        __parser.AddParsedSubObject(Me.__BuildControl__control37())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxSyncCmdLineParameter())
        __parser.AddParsedSubObject(Me.__BuildControl__control38())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxDisableSpace())
        __parser.AddParsedSubObject(Me.__BuildControl__control39())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxScriptParameter())
        __parser.AddParsedSubObject(Me.__BuildControl__control40())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxSaveScriptValue())
        __parser.AddParsedSubObject(Me.__BuildControl__control41())
        __parser.AddParsedSubObject(Me.__BuildControlTRDockerParameter())
        __parser.AddParsedSubObject(Me.__BuildControl__control48())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxAdminAccess())
        __parser.AddParsedSubObject(Me.__BuildControl__control49())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxSubAdminAccess())
        __parser.AddParsedSubObject(Me.__BuildControl__control50())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxResellerAccess())
        __parser.AddParsedSubObject(Me.__BuildControl__control51())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxUserAccess())
        __parser.AddParsedSubObject(Me.__BuildControl__control52())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxServerOwnerAccess())
        __parser.AddParsedSubObject(Me.__BuildControl__control53())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxRequired())
        __parser.AddParsedSubObject(Me.__BuildControl__control54())
        __parser.AddParsedSubObject(Me.__BuildControlLabelRequiredMessage())
        __parser.AddParsedSubObject(Me.__BuildControl__control55())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxRequiredMessage())
        __parser.AddParsedSubObject(Me.__BuildControl__control56())
        __parser.AddParsedSubObject(Me.__BuildControlLabelItemType())
        __parser.AddParsedSubObject(Me.__BuildControl__control57())
        __parser.AddParsedSubObject(Me.__BuildControlDropDownListItemType())
        __parser.AddParsedSubObject(Me.__BuildControl__control58())
        __parser.AddParsedSubObject(Me.__BuildControlLabelParentVariable())
        __parser.AddParsedSubObject(Me.__BuildControl__control59())
        __parser.AddParsedSubObject(Me.__BuildControlDropDownListParentVariable())
        __parser.AddParsedSubObject(Me.__BuildControl__control60())
        __parser.AddParsedSubObject(Me.__BuildControlLabelParentVariableValue())
        __parser.AddParsedSubObject(Me.__BuildControl__control61())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxParentVariableValue())
        __parser.AddParsedSubObject(Me.__BuildControl__control62())
        __parser.AddParsedSubObject(Me.__BuildControlLabelItemLabel())
        __parser.AddParsedSubObject(Me.__BuildControl__control63())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxLabel())
        __parser.AddParsedSubObject(Me.__BuildControl__control64())
        __parser.AddParsedSubObject(Me.__BuildControlLabelDescription())
        __parser.AddParsedSubObject(Me.__BuildControl__control65())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxDescription())
        __parser.AddParsedSubObject(Me.__BuildControl__control66())
        __parser.AddParsedSubObject(Me.__BuildControlPlaceHolderItemConfig())
        __parser.AddParsedSubObject(Me.__BuildControl__control67())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCustomCmdLineTemplate())
        __parser.AddParsedSubObject(Me.__BuildControl__control68())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCustomCmdLineTemplate())
        __parser.AddParsedSubObject(Me.__BuildControl__control69())
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxSkipIfNotSelected())
        __parser.AddParsedSubObject(Me.__BuildControl__control70())
        __parser.AddParsedSubObject(Me.__BuildControlPlaceHolderDefaultVariableConfig())
        __parser.AddParsedSubObject(Me.__BuildControl__control74())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5920, 13065, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18985, 10, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewParameterOptions() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As New Global.Telerik.Web.UI.RadPageView()
        PageViewParameterOptions = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewParameterOptions"
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control35())
        __parser.AddParsedSubObject(Me.__BuildControlPanelCmdLineOptions())
        __parser.AddParsedSubObject(Me.__BuildControl__control75())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5819, 13198, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19017, 6, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageCustomVariableDetails() As Global.Telerik.Web.UI.RadMultiPage
        Dim __ctrl As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPageCustomVariableDetails = __ctrl
        __ctrl.SkinID = "RadMultiPage"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadMultiPageCustomVariableDetails"
        __ctrl.SelectedIndex = 0
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control7())
        __parser.AddParsedSubObject(Me.__BuildControlPageViewCustomVariableInformation())
        __parser.AddParsedSubObject(Me.__BuildControl__control34())
        __parser.AddParsedSubObject(Me.__BuildControlPageViewParameterOptions())
        __parser.AddParsedSubObject(Me.__BuildControl__control76())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1238, 17808, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control77() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19046, 2, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelContainer = __ctrl
        __ctrl.SkinID = "Panel"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelContainer"
        __ctrl.IsHeaderContainer = True
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControl__control3())
        __parser.AddParsedSubObject(Me.__BuildControlRadTabStripVariableDetails())
        __parser.AddParsedSubObject(Me.__BuildControl__control5())
        __parser.AddParsedSubObject(Me.__BuildControlTabToolBar1())
        __parser.AddParsedSubObject(Me.__BuildControl__control6())
        __parser.AddParsedSubObject(Me.__BuildControlRadMultiPageCustomVariableDetails())
        __parser.AddParsedSubObject(Me.__BuildControl__control77())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 467, 18600, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19067, 2, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_gamecustomvariabledetails_ascx)
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.__BuildControlRadAjaxManager1())
        __parser.AddParsedSubObject(Me.__BuildControl__control2())
        __parser.AddParsedSubObject(Me.__BuildControlPanelContainer())
        __parser.AddParsedSubObject(Me.__BuildControl__control78())
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
