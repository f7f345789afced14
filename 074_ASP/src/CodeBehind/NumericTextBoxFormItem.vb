Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/NumericTextBox.ascx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_numerictextbox_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class NumericTextBoxFormItem
        Inherits SolneZa.SDK.Web.UI.UserControl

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

    End Class
End Namespace
