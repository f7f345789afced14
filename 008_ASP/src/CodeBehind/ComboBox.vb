Imports SolneZa.SDK.Database
Imports SolneZa.SDK.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/ComboBox.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_combobox_ascx): the controls its compiled class assigns, and the page logic: one drop-down list of a dynamic form, its items from the item source.
    ''' </summary>
    Public Class ComboBox
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxSelected As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TDSelected As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LabelComboBox As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TDLabel As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents DropDownList1 As SolneZa.SDK.Web.UI.DropDownList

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
            LabelComboBox.Text = item.Label
            DropDownList1.ToolTip = item.Description
            CheckBoxSelected.Checked = viewer.IsSelected(name)

            DropDownList1.Items.Clear()
            For Each source As SolneZa.SDK.Web.DynamicForms.CustomDataSourceItem In ItemSource.GetCustomItems(item.Config)
                DropDownList1.Items.Add(New ListItem(source.DisplayText, source.Value))
            Next
            Dim value As String = viewer.GetValue(name)
            If DropDownList1.Items.FindByValue(value) IsNot Nothing Then DropDownList1.SelectedValue = value
        End Sub

        Protected Sub DropDownList1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownList1.SelectedIndexChanged
            _viewer.SetValue(_item, VariableName, DropDownList1.SelectedValue)
        End Sub
    End Class
End Namespace
