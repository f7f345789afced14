Imports SolneZa.SDK.Database
Imports SolneZa.SDK.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/Label.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_label_ascx): the controls its compiled class assigns, and the page logic: a read-only value of a dynamic form.
    ''' </summary>
    Public Class Label1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxSelected As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TDSelected As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LabelTextBox As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TDLabel As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents Label1 As SolneZa.SDK.Web.UI.Label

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
            CheckBoxSelected.Checked = viewer.IsSelected(name)
            Label1.Text = If(name Is Nothing, item.Description, viewer.GetValue(name))
        End Sub
    End Class
End Namespace
