Imports SolneZa.SDK.Database
Imports SolneZa.SDK.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/TextBox.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_textbox_ascx): the controls its compiled class assigns, and the page logic: one text box of a dynamic form.
    ''' </summary>
    Public Class TextBox1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxSelected As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TDSelected As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LabelTextBox As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TDLabel As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents TextBox1 As SolneZa.SDK.Web.UI.TextBox

        Public Property CanDisplay As Boolean
        Public Property EnableSelection As Boolean


        Private _viewer As FormViewer
        Private _item As NodeConfig

        ''' <summary>
        ''' The variable the item stands for.
        ''' </summary>
        Public ReadOnly Property VariableName As String

        Public Sub SetItem(viewer As FormViewer, item As NodeConfig, name As String)
            _viewer = viewer
            _item = item
            _VariableName = name
            LabelTextBox.Text = item.Label
            TextBox1.ToolTip = item.Description
            CheckBoxSelected.Checked = viewer.IsSelected(name)

            Dim config As New XmlField(item.Config)
            TextBox1.MaxLength = CInt(config.GetValue("MaxLength", TextBox1.MaxLength))
            TextBox1.TextMode = CType([Enum].Parse(GetType(TextBoxMode), CStr(config.GetValue("Mode", "SingleLine"))), TextBoxMode)
            TextBox1.Columns = CInt(config.GetValue("Width", 0))
            TextBox1.Rows = CInt(config.GetValue("Rows", 0))
            TextBox1.Wrap = CBool(config.GetValue("Wrap", True))
            TextBox1.Text = viewer.GetValue(name)
            FormViewer.AddRequiredValidator(Me, TextBox1, item)

            Dim pattern As String = CStr(config.GetValue("RegEx", String.Empty))
            If pattern <> String.Empty Then
                Dim validator As New SolneZa.SDK.Web.UI.RegularExpressionValidator()
                validator.ID = "RegularExpressionValidatorTextBox1"
                validator.ControlToValidate = TextBox1.ID
                validator.ValidationExpression = pattern
                validator.ErrorMessage = item.Label
                validator.Display = ValidatorDisplay.Dynamic
                Controls.Add(validator)
            End If
        End Sub

        ''' <summary>
        ''' Keeps the posted text: the characters the item denies are taken out, and an item set to
        ''' return an MD5 hash keeps the hash of the text.
        ''' </summary>
        Protected Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged
            Dim config As New XmlField(_item.Config)
            Dim value As String = TextBox1.Text
            For Each c As Char In CStr(config.GetValue("DenyChars", String.Empty))
                value = value.Replace(c, String.Empty)
            Next
            If CBool(config.GetValue("ReturnMd5Hash", False)) AndAlso value <> String.Empty Then
                Using md5 = System.Security.Cryptography.MD5.Create()
                    value = String.Concat(md5.ComputeHash(Encoding.UTF8.GetBytes(value)).Select(Function(b) b.ToString("x2")))
                End Using
            End If
            _viewer.SetValue(_item, VariableName, value)
        End Sub
    End Class
End Namespace
