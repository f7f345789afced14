Imports SolneZa.SDK.Database
Imports SolneZa.SDK.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/CheckBox.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_checkbox_ascx): the controls its compiled class assigns, and the page logic: one check box of a dynamic form (its on and off values).
    ''' </summary>
    Public Class CheckBox1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxSelected As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TDSelected As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LabelCheckBox As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TDLabel As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents CheckBox1 As SolneZa.SDK.Web.UI.CheckBox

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
            LabelCheckBox.Text = item.Label
            CheckBoxSelected.Checked = viewer.IsSelected(name)

            Dim config As New XmlField(item.Config)
            CheckBox1.Text = CStr(config.GetValue("CheckBoxText", String.Empty))
            CheckBox1.ToolTip = item.Description
            CheckBox1.Checked = viewer.GetValue(name) = OnValue
        End Sub

        Private ReadOnly Property OnValue As String
            Get
                Return CStr(New XmlField(_item.Config).GetValue("OnValue", "1"))
            End Get
        End Property

        Protected Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged
            _viewer.SetValue(_item, VariableName, If(CheckBox1.Checked, OnValue, CStr(New XmlField(_item.Config).GetValue("OffValue", "0"))))
        End Sub
    End Class
End Namespace
