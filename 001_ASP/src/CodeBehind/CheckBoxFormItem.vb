Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/CheckBox.ascx (markup in
    ''' 192): a check box item's settings in the form builder (its text and the values it gives when
    ''' checked and unchecked).
    ''' </summary>
    Public Class CheckBoxFormItem
        Inherits SolneZa.SDK.Web.UI.UserControl
        Implements IItemConfig

        Protected WithEvents LabelCheckBoxText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCheckBoxText As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelOnValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxOnValue As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelOffValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxOffValue As SolneZa.SDK.Web.UI.TextBox

        Public Property ParentPanel As SolneZa.SDK.Web.UI.Panel Implements IItemConfig.ParentPanel

        Public Function GetConfig() As String Implements IItemConfig.GetConfig
            Dim config As New XmlField()
            config("CheckBoxText") = TextBoxCheckBoxText.Text
            config("OnValue") = TextBoxOnValue.Text
            config("OffValue") = TextBoxOffValue.Text
            Return config.ToString()
        End Function

        Public Sub SetConfig(ByVal config As String) Implements IItemConfig.SetConfig
            Dim field As New XmlField(config)
            TextBoxCheckBoxText.Text = CStr(field.GetValue("CheckBoxText", String.Empty))
            TextBoxOnValue.Text = CStr(field.GetValue("OnValue", "1"))
            TextBoxOffValue.Text = CStr(field.GetValue("OffValue", "0"))
        End Sub

    End Class
End Namespace
