Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/RepeatSection.ascx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_repeatsection_ascx): the controls its compiled class assigns, and the page logic: a repeat section item's settings in the form builder.
    ''' </summary>
    Public Class RepeatSectionFormItem
        Inherits SolneZa.SDK.Web.UI.UserControl
        Implements IItemConfig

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


        Public Property ParentPanel As SolneZa.SDK.Web.UI.Panel Implements IItemConfig.ParentPanel

        ''' <summary>
        ''' The section's settings as the form item's configuration (an XmlField document); the
        ''' repeat template is the pattern the form parser reads the entries with.
        ''' </summary>
        Public Function GetConfig() As String Implements IItemConfig.GetConfig
            Dim config As New XmlField()
            config("RepeatSectionTemplate") = TextBoxRepeatTemplate.Text
            config("ItemsSeparatedByNewLine") = CheckBoxItemsSeparatedByNewLine.Checked
            config("AdditionalNewLineCharacters") = TextBoxAdditionalNewLineCharacters.Text
            config("AllowSort") = CheckBoxAllowSort.Checked
            config("AllowNew") = CheckBoxAllowNew.Checked
            config("NewText") = TextBoxNewText.Text
            config("NewTemplate") = TextBoxNewTemplate.Text
            config("AllowDelete") = CheckBoxAllowDelete.Checked
            config("DeleteText") = TextBoxDeleteText.Text
            config("StartId") = NumericTextBoxStartId.IntegerValue
            config("MinItems") = NumericTextBoxMinitems.IntegerValue
            If NumericTextBoxMaxitems.Value.HasValue Then config("MaxItems") = NumericTextBoxMaxitems.IntegerValue
            Return config.ToString()
        End Function

        Public Sub SetConfig(ByVal config As String) Implements IItemConfig.SetConfig
            Dim field As New XmlField(config)
            TextBoxRepeatTemplate.Text = CStr(field.GetValue("RepeatSectionTemplate", String.Empty))
            CheckBoxItemsSeparatedByNewLine.Checked = CBool(field.GetValue("ItemsSeparatedByNewLine", True))
            TextBoxAdditionalNewLineCharacters.Text = CStr(field.GetValue("AdditionalNewLineCharacters", String.Empty))
            CheckBoxAllowSort.Checked = CBool(field.GetValue("AllowSort", True))
            CheckBoxAllowNew.Checked = CBool(field.GetValue("AllowNew", True))
            TextBoxNewText.Text = CStr(field.GetValue("NewText", "Add New"))
            TextBoxNewTemplate.Text = CStr(field.GetValue("NewTemplate", String.Empty))
            CheckBoxAllowDelete.Checked = CBool(field.GetValue("AllowDelete", True))
            TextBoxDeleteText.Text = CStr(field.GetValue("DeleteText", "Delete"))
            NumericTextBoxStartId.Text = CStr(field.GetValue("StartId", 0))
            NumericTextBoxMinitems.Text = CStr(field.GetValue("MinItems", 0))
            NumericTextBoxMaxitems.Text = CStr(field.GetValue("MaxItems", String.Empty))
        End Sub
    End Class
End Namespace
