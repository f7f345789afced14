Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/NumericTextBox.ascx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_numerictextbox_ascx): the controls its compiled class assigns, and the page logic: a numeric box item's settings in the form builder.
    ''' </summary>
    Public Class NumericTextBoxFormItem
        Inherits SolneZa.SDK.Web.UI.UserControl
        Implements IItemConfig

        Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents LabelNumericType As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListNumericType As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelMinValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMinValue As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelMaxValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMaxValue As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelMaxLength As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMaxLength As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelDedimalDigits As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxDecimalDigits As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelDecimalSeparator As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDecimalSeparator As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelGroupSeparator As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxGroupSeparator As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelGroupSize As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxGroupSize As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelNegativePattern As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxNegativePattern As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelPositivePattern As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPositivePattern As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelStepIncrement As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxStepIncrement As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents CheckBoxShowSpinButtons As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxWriteAllDecimals As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxAllowEmptyValue As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LinkButtonPreview As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LabelPreview As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxPreview As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents TRPreview As System.Web.UI.HtmlControls.HtmlTableRow


        Public Property ParentPanel As SolneZa.SDK.Web.UI.Panel Implements IItemConfig.ParentPanel

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If DropDownListNumericType.Items.Count = 0 Then
                For Each numericType As String In {"Number", "Currency", "Percent"}
                    DropDownListNumericType.Items.Add(numericType)
                Next
            End If
        End Sub

        ''' <summary>
        ''' The numeric box's settings as the form item's configuration (an XmlField document); an
        ''' empty box leaves its setting out.
        ''' </summary>
        Public Function GetConfig() As String Implements IItemConfig.GetConfig
            Dim config As New XmlField()
            config("NumericType") = DropDownListNumericType.SelectedValue
            If NumericTextBoxMinValue.Value.HasValue Then config("MinValue") = NumericTextBoxMinValue.Value.Value
            If NumericTextBoxMaxValue.Value.HasValue Then config("MaxValue") = NumericTextBoxMaxValue.Value.Value
            If NumericTextBoxMaxLength.Value.HasValue Then config("MaxLength") = NumericTextBoxMaxLength.IntegerValue
            config("DecimalDigits") = NumericTextBoxDecimalDigits.IntegerValue
            config("DecimalSeparator") = TextBoxDecimalSeparator.Text
            config("GroupSeparator") = TextBoxGroupSeparator.Text
            config("GroupSize") = NumericTextBoxGroupSize.IntegerValue
            config("NegativePattern") = TextBoxNegativePattern.Text
            config("PositivePattern") = TextBoxPositivePattern.Text
            config("StepIncrement") = NumericTextBoxStepIncrement.IntegerValue
            config("ShowSpinButtons") = CheckBoxShowSpinButtons.Checked
            config("WriteAllDecimals") = CheckBoxWriteAllDecimals.Checked
            config("AllowEmptyValue") = CheckBoxAllowEmptyValue.Checked
            Return config.ToString()
        End Function

        Public Sub SetConfig(ByVal config As String) Implements IItemConfig.SetConfig
            Page_Load(Me, EventArgs.Empty)
            Dim field As New XmlField(config)
            DropDownListNumericType.SelectedValue = CStr(field.GetValue("NumericType", "Number"))
            NumericTextBoxMinValue.Text = CStr(field.GetValue("MinValue", String.Empty))
            NumericTextBoxMaxValue.Text = CStr(field.GetValue("MaxValue", String.Empty))
            NumericTextBoxMaxLength.Text = CStr(field.GetValue("MaxLength", String.Empty))
            NumericTextBoxDecimalDigits.Text = CStr(field.GetValue("DecimalDigits", 0))
            TextBoxDecimalSeparator.Text = CStr(field.GetValue("DecimalSeparator", "."))
            TextBoxGroupSeparator.Text = CStr(field.GetValue("GroupSeparator", ","))
            NumericTextBoxGroupSize.Text = CStr(field.GetValue("GroupSize", 3))
            TextBoxNegativePattern.Text = CStr(field.GetValue("NegativePattern", "-n"))
            TextBoxPositivePattern.Text = CStr(field.GetValue("PositivePattern", "n"))
            NumericTextBoxStepIncrement.Text = CStr(field.GetValue("StepIncrement", 1))
            CheckBoxShowSpinButtons.Checked = CBool(field.GetValue("ShowSpinButtons", False))
            CheckBoxWriteAllDecimals.Checked = CBool(field.GetValue("WriteAllDecimals", False))
            CheckBoxAllowEmptyValue.Checked = CBool(field.GetValue("AllowEmptyValue", True))
        End Sub

        ''' <summary>
        ''' Shows a numeric box with the settings entered.
        ''' </summary>
        Protected Sub LinkButtonPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LinkButtonPreview.Click
            Dim field As New XmlField(GetConfig())
            If field.HasValue("MinValue") Then NumericTextBoxPreview.MinValue = CDbl(field("MinValue"))
            If field.HasValue("MaxValue") Then NumericTextBoxPreview.MaxValue = CDbl(field("MaxValue"))
            NumericTextBoxPreview.NumberFormat.DecimalDigits = CInt(field("DecimalDigits"))
            TRPreview.Visible = True
        End Sub
    End Class
End Namespace
