Imports SolneZa.SDK.Database
Imports SolneZa.SDK.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/Slider.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_slider_ascx): the controls its compiled class assigns, and the page logic: one slider of a dynamic form.
    ''' </summary>
    Public Class Slider1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxSelected As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TDSelected As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LabelSlider As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TDLabel As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LabelSliderValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents Slider1 As Telerik.Web.UI.RadSlider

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
            LabelSlider.Text = item.Label
            Slider1.ToolTip = item.Description
            CheckBoxSelected.Checked = viewer.IsSelected(name)

            Dim config As New XmlField(item.Config)
            If config.HasValue("MinValue") Then Slider1.MinimumValue = CDec(config("MinValue"))
            If config.HasValue("MaxValue") Then Slider1.MaximumValue = CDec(config("MaxValue"))
            Dim value As Decimal
            If Decimal.TryParse(viewer.GetValue(name), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, value) Then Slider1.Value = value
            LabelSliderValue.Text = Slider1.Value.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End Sub

        Protected Sub Slider1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Slider1.ValueChanged
            LabelSliderValue.Text = Slider1.Value.ToString(System.Globalization.CultureInfo.InvariantCulture)
            _viewer.SetValue(_item, VariableName, LabelSliderValue.Text)
        End Sub
    End Class
End Namespace
