Option Strict On
Option Explicit On


Namespace ASP

    <Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_rulebuildereditrule_ascx
        Inherits Global.Web.GameHosting.RuleBuilderEditRule

        Private Shared __initialized As Boolean

        Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/RuleBuilderEditRule.ascx"
            If Not interface_gamehosting_usercontrols_rulebuildereditrule_ascx.__initialized Then
                interface_gamehosting_usercontrols_rulebuildereditrule_ascx.__initialized = True
            End If
        End Sub

        '''<summary>
        '''Profile property.
        '''</summary>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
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
        Protected ReadOnly Property ApplicationInstance() As Global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global_asax)
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<table class=""Table GridEditItem"" cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 238, 216, True})
            Return __ctrl
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
            Dim helperClass As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperClass IsNot Nothing Then
                Return helperClass.GetMethod(helperName)
            End If
            Return Nothing
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters() As Object)
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelRuleName() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelRuleName = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelRuleName"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Server Variable:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 454, 134, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 588, 38, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxRuleName() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxRuleName = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxRuleName"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 626, 94, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "            <div class=""Validator"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 720, 37, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidatorRuleName() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
            Me.RequiredFieldValidatorRuleName = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RequiredFieldValidatorRuleName"
            __ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            __ctrl.ControlToValidate = "TextBoxRuleName"
            __ctrl.ValidationGroup = "Rules"
            __ctrl.ErrorMessage = "The rule name is required."
            __ctrl.SetFocusOnError = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 757, 231, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl("</div>" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 988, 74, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelOperator() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelOperator = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelOperator"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Operator:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1062, 127, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1189, 52, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As Global.System.Web.UI.WebControls.ListItem
            Dim __ctrl As New Global.System.Web.UI.WebControls.ListItem()
            __ctrl.Text = "="
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As Global.System.Web.UI.WebControls.ListItem
            Dim __ctrl As New Global.System.Web.UI.WebControls.ListItem()
            __ctrl.Text = "<>"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As Global.System.Web.UI.WebControls.ListItem
            Dim __ctrl As New Global.System.Web.UI.WebControls.ListItem()
            __ctrl.Text = ">"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Global.System.Web.UI.WebControls.ListItem
            Dim __ctrl As New Global.System.Web.UI.WebControls.ListItem()
            __ctrl.Text = ">="
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As Global.System.Web.UI.WebControls.ListItem
            Dim __ctrl As New Global.System.Web.UI.WebControls.ListItem()
            __ctrl.Text = "<"
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Global.System.Web.UI.WebControls.ListItem
            Dim __ctrl As New Global.System.Web.UI.WebControls.ListItem()
            __ctrl.Text = "<="
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
            __ctrl.Add(Me.__BuildControl__control8())
            __ctrl.Add(Me.__BuildControl__control9())
            __ctrl.Add(Me.__BuildControl__control10())
            __ctrl.Add(Me.__BuildControl__control11())
            __ctrl.Add(Me.__BuildControl__control12())
            __ctrl.Add(Me.__BuildControl__control13())
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListOperator() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListOperator = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListOperator"
            Me.__BuildControl__control7(__ctrl.Items)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1241, 415, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1656, 68, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelRuleValue() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelRuleValue = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelRuleValue"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Value:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1724, 125, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1849, 38, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxRuleValue() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxRuleValue = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxRuleValue"
            __ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1887, 116, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        <div class=""Validator"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2003, 33, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidatorRuleValue() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
            Me.RequiredFieldValidatorRuleValue = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RequiredFieldValidatorRuleValue"
            __ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            __ctrl.ControlToValidate = "TextBoxRuleValue"
            __ctrl.ValidationGroup = "Rules"
            __ctrl.ErrorMessage = "The rule value is required."
            __ctrl.SetFocusOnError = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2036, 234, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl("</div>" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName""></td>" & vbCrLf & "        <td class=""FieldValue"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2270, 112, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxSkipIfNull() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxSkipIfNull = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxSkipIfNull"
            __ctrl.Text = "Skip if value is null"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2382, 109, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2491, 58, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelActions() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelActions = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelActions"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Actions:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2549, 125, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2674, 52, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderActions() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderActions = __ctrl
            __ctrl.ID = "PlaceHolderActions"
            __ctrl.EnableTheming = False
            __ctrl.FlagColumns = 4
            __ctrl.ToolTip = "If the detected value matches the rule above, these actions will be taken."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2726, 225, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName Top"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2951, 72, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelScript() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelScript = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelScript"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Scripts:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3023, 124, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3147, 52, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlListBoxScript() As Global.SolneZa.SDK.Web.UI.ListBox
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.ListBox()
            Me.ListBoxScript = __ctrl
            __ctrl.SkinID = "ListBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "min-width:300px")
            __ctrl.Rows = 8
            __ctrl.SelectionMode = Global.System.Web.UI.WebControls.ListSelectionMode.Multiple
            __ctrl.DataTextField = "DescriptionWithOperatingSystem"
            __ctrl.DataValueField = "ScriptId"
            __ctrl.ID = "ListBoxScript"
            __ctrl.ToolTip = "Scripts that are executed when the value matches the rule."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3199, 292, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3491, 82, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelRuleDetectionUserTemplate() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelRuleDetectionUserTemplate = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.EnableViewState = False
            __ctrl.ID = "LabelRuleDetectionUserTemplate"
            __ctrl.Text = "User Mail Template:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3573, 154, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3727, 62, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListRuleDetectionUserTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListRuleDetectionUserTemplate = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListRuleDetectionUserTemplate"
            __ctrl.DataTextField = "Name"
            __ctrl.DataValueField = "UniqueKeyValue"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3789, 184, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3973, 82, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelRuleDetectionAdminTemplate() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelRuleDetectionAdminTemplate = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.EnableViewState = False
            __ctrl.ID = "LabelRuleDetectionAdminTemplate"
            __ctrl.Text = "Admin Mail Template:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4055, 156, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4211, 62, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListRuleDetectionAdminTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListRuleDetectionAdminTemplate = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListRuleDetectionAdminTemplate"
            __ctrl.DataTextField = "Name"
            __ctrl.DataValueField = "UniqueKeyValue"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4273, 185, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td colspan=""2"" class=""Centered"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4458, 93, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButtonApply() As Global.SolneZa.SDK.Web.UI.Button
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Button()
            Me.ButtonApply = __ctrl
            __ctrl.SkinID = "OKButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "ButtonApply"
            __ctrl.Text = "Apply"
            __ctrl.CommandName = "Update"
            __ctrl.AvailableInDemoMode = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4551, 132, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4683, 14, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButtonDelete() As Global.SolneZa.SDK.Web.UI.Button
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Button()
            Me.ButtonDelete = __ctrl
            __ctrl.SkinID = "DeleteButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "ButtonDelete"
            __ctrl.Text = "Delete"
            __ctrl.CommandName = "Delete"
            __ctrl.AvailableInDemoMode = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4697, 138, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4835, 14, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButtonCancel() As Global.SolneZa.SDK.Web.UI.Button
            Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Button()
            Me.ButtonCancel = __ctrl
            __ctrl.SkinID = "CancelButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "ButtonCancel"
            __ctrl.Text = "Cancel"
            __ctrl.CommandName = "Cancel"
            __ctrl.AvailableInDemoMode = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4849, 138, False})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "         </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4987, 130, True})
            Return __ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_rulebuildereditrule_ascx)
            Dim tableStart As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control2()
            Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(tableStart)
            parser.AddParsedSubObject(Me.__BuildControlLabelRuleName())
            parser.AddParsedSubObject(Me.__BuildControl__control3())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxRuleName())
            parser.AddParsedSubObject(Me.__BuildControl__control4())
            parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorRuleName())
            parser.AddParsedSubObject(Me.__BuildControl__control5())
            parser.AddParsedSubObject(Me.__BuildControlLabelOperator())
            parser.AddParsedSubObject(Me.__BuildControl__control6())
            parser.AddParsedSubObject(Me.__BuildControlDropDownListOperator())
            parser.AddParsedSubObject(Me.__BuildControl__control14())
            parser.AddParsedSubObject(Me.__BuildControlLabelRuleValue())
            parser.AddParsedSubObject(Me.__BuildControl__control15())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxRuleValue())
            parser.AddParsedSubObject(Me.__BuildControl__control16())
            parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorRuleValue())
            parser.AddParsedSubObject(Me.__BuildControl__control17())
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxSkipIfNull())
            parser.AddParsedSubObject(Me.__BuildControl__control18())
            parser.AddParsedSubObject(Me.__BuildControlLabelActions())
            parser.AddParsedSubObject(Me.__BuildControl__control19())
            parser.AddParsedSubObject(Me.__BuildControlPlaceHolderActions())
            parser.AddParsedSubObject(Me.__BuildControl__control20())
            parser.AddParsedSubObject(Me.__BuildControlLabelScript())
            parser.AddParsedSubObject(Me.__BuildControl__control21())
            parser.AddParsedSubObject(Me.__BuildControlListBoxScript())
            parser.AddParsedSubObject(Me.__BuildControl__control22())
            parser.AddParsedSubObject(Me.__BuildControlLabelRuleDetectionUserTemplate())
            parser.AddParsedSubObject(Me.__BuildControl__control23())
            parser.AddParsedSubObject(Me.__BuildControlDropDownListRuleDetectionUserTemplate())
            parser.AddParsedSubObject(Me.__BuildControl__control24())
            parser.AddParsedSubObject(Me.__BuildControlLabelRuleDetectionAdminTemplate())
            parser.AddParsedSubObject(Me.__BuildControl__control25())
            parser.AddParsedSubObject(Me.__BuildControlDropDownListRuleDetectionAdminTemplate())
            parser.AddParsedSubObject(Me.__BuildControl__control26())
            parser.AddParsedSubObject(Me.__BuildControlButtonApply())
            parser.AddParsedSubObject(Me.__BuildControl__control27())
            parser.AddParsedSubObject(Me.__BuildControlButtonDelete())
            parser.AddParsedSubObject(Me.__BuildControl__control28())
            parser.AddParsedSubObject(Me.__BuildControlButtonCancel())
            parser.AddParsedSubObject(Me.__BuildControl__control29())
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
