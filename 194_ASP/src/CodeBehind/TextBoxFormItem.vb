''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/TextBox.ascx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_textbox_ascx): the controls its compiled class assigns.
''' </summary>
Public Class TextBoxFormItem
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelMaxLength As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxMaxLength As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents Label1 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListMode As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelColumns As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxWidth As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelRows As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxRows As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckBoxWrap As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReturnMd5Hash As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelDenyChars As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDenyChars As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomRegEx As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRegEx As SolneZa.SDK.Web.UI.TextBox

End Class
