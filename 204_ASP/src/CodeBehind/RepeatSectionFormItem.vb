Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/RepeatSection.ascx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_repeatsection_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class RepeatSectionFormItem
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelRepeatTemplate As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxRepeatTemplate As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxItemsSeparatedByNewLine As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelAdditionalNewLineCharacters As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxAdditionalNewLineCharacters As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxAllowSort As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxAllowNew As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelNewText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxNewText As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelNewTemplate As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxNewTemplate As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxAllowDelete As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelDeleteText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDeleteText As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelStartId As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxStartId As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelMinItems As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMinitems As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelMaxItems As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMaxitems As SolneZa.SDK.Web.UI.NumericTextBox

    End Class
End Namespace
