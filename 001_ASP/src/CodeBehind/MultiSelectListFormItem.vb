Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/MultiSelectList.ascx
    ''' (markup in 072): a multiple-choice list item's settings in the form builder (how the chosen
    ''' values are joined, and the item source of its choices).
    ''' </summary>
    Public Class MultiSelectListFormItem
        Inherits SolneZa.SDK.Web.UI.UserControl
        Implements IItemConfig

        Protected WithEvents LabelValueType As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadioButtonValueNormal As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonValueNumericFlags As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonValueStringFlags As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents CheckBoxSortable As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelJoinCharacters As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxJoinCharacters As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents ItemSource1 As ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itemsource_ascx

        Public Property ParentPanel As SolneZa.SDK.Web.UI.Panel Implements IItemConfig.ParentPanel

        ''' <summary>
        ''' The settings as the item's configuration; $[NewLine] and $[Tab] in the join characters
        ''' stand for a line break and a tab.
        ''' </summary>
        Public Function GetConfig() As String Implements IItemConfig.GetConfig
            Dim config As New XmlField()
            config("ValueType") = If(RadioButtonValueNumericFlags.Checked, "NumericFlags", If(RadioButtonValueStringFlags.Checked, "StringFlags", "Normal"))
            config("Sortable") = CheckBoxSortable.Checked
            config("JoinCharacters") = TextBoxJoinCharacters.Text.Replace("$[NewLine]", vbNewLine).Replace("$[Tab]", vbTab)
            ItemSource1.GetConfig(config)
            Return config.ToString()
        End Function

        Public Sub SetConfig(ByVal config As String) Implements IItemConfig.SetConfig
            Dim field As New XmlField(config)
            Dim valueType As String = CStr(field.GetValue("ValueType", "Normal"))
            RadioButtonValueNormal.Checked = valueType = "Normal"
            RadioButtonValueNumericFlags.Checked = valueType = "NumericFlags"
            RadioButtonValueStringFlags.Checked = valueType = "StringFlags"
            CheckBoxSortable.Checked = CBool(field.GetValue("Sortable", False))
            TextBoxJoinCharacters.Text = CStr(field.GetValue("JoinCharacters", ", ")).Replace(vbNewLine, "$[NewLine]").Replace(vbTab, "$[Tab]")
            ItemSource1.SetConfig(field)
        End Sub

    End Class
End Namespace
