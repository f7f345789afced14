Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.DynamicForms

''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/TextBox.ascx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_textbox_ascx): the controls its compiled class assigns, and the page logic: a text box item's settings in the form builder.
''' </summary>
Public Class TextBoxFormItem
    Inherits SolneZa.SDK.Web.UI.UserControl
    Implements IItemConfig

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


    Public Property ParentPanel As SolneZa.SDK.Web.UI.Panel Implements IItemConfig.ParentPanel

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If DropDownListMode.Items.Count = 0 Then
            For Each mode As String In [Enum].GetNames(GetType(TextBoxMode))
                DropDownListMode.Items.Add(mode)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The text box's settings as the form item's configuration (an XmlField document).
    ''' </summary>
    Public Function GetConfig() As String Implements IItemConfig.GetConfig
        Dim config As New XmlField()
        config("MaxLength") = NumericTextBoxMaxLength.IntegerValue
        config("Mode") = If(DropDownListMode.SelectedValue = String.Empty, TextBoxMode.SingleLine.ToString(), DropDownListMode.SelectedValue)
        config("Width") = NumericTextBoxWidth.IntegerValue
        config("Rows") = NumericTextBoxRows.IntegerValue
        config("Wrap") = CheckBoxWrap.Checked
        config("ReturnMd5Hash") = CheckBoxReturnMd5Hash.Checked
        config("DenyChars") = TextBoxDenyChars.Text
        config("RegEx") = TextBoxRegEx.Text
        Return config.ToString()
    End Function

    Public Sub SetConfig(ByVal config As String) Implements IItemConfig.SetConfig
        Page_Load(Me, EventArgs.Empty)
        Dim field As New XmlField(config)
        NumericTextBoxMaxLength.Text = CStr(field.GetValue("MaxLength", 255))
        DropDownListMode.SelectedValue = CStr(field.GetValue("Mode", TextBoxMode.SingleLine.ToString()))
        NumericTextBoxWidth.Text = CStr(field.GetValue("Width", 0))
        NumericTextBoxRows.Text = CStr(field.GetValue("Rows", 0))
        CheckBoxWrap.Checked = CBool(field.GetValue("Wrap", True))
        CheckBoxReturnMd5Hash.Checked = CBool(field.GetValue("ReturnMd5Hash", False))
        TextBoxDenyChars.Text = CStr(field.GetValue("DenyChars", String.Empty))
        TextBoxRegEx.Text = CStr(field.GetValue("RegEx", String.Empty))
    End Sub
End Class
