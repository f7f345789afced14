Imports SolneZa.SDK.Database
Imports SolneZa.SDK.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/NumericTextBox.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_numerictextbox_ascx): the controls its compiled class assigns, and the page logic: one numeric box of a dynamic form.
    ''' </summary>
    Public Class NumericTextBox1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxSelected As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TDSelected As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LabelNumericTextBox As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TDLabel As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents NumericTextBoxItem As SolneZa.SDK.Web.UI.NumericTextBox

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
            LabelNumericTextBox.Text = item.Label
            NumericTextBoxItem.ToolTip = item.Description
            CheckBoxSelected.Checked = viewer.IsSelected(name)

            Dim config As New XmlField(item.Config)
            If config.HasValue("MinValue") Then NumericTextBoxItem.MinValue = CDbl(config("MinValue"))
            If config.HasValue("MaxValue") Then NumericTextBoxItem.MaxValue = CDbl(config("MaxValue"))
            If config.HasValue("MaxLength") Then NumericTextBoxItem.MaxLength = CInt(config("MaxLength"))
            NumericTextBoxItem.NumberFormat.DecimalDigits = CInt(config.GetValue("DecimalDigits", 0))
            NumericTextBoxItem.Text = viewer.GetValue(name)
            FormViewer.AddRequiredValidator(Me, NumericTextBoxItem, item)
        End Sub

        ''' <summary>
        ''' Keeps the posted number (held within the item's range); text that is no number is not kept.
        ''' </summary>
        Protected Sub NumericTextBoxItem_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericTextBoxItem.TextChanged
            Dim value As Double? = NumericTextBoxItem.Value
            If value.HasValue Then
                _viewer.SetValue(_item, VariableName, value.Value.ToString(System.Globalization.CultureInfo.InvariantCulture))
            ElseIf NumericTextBoxItem.Text.Trim() = String.Empty Then
                _viewer.SetValue(_item, VariableName, String.Empty)
            End If
        End Sub
    End Class
End Namespace
