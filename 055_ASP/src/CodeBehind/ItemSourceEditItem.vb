Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemSourceEditItem.ascx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itemsourceedititem_ascx): the controls its compiled class assigns, and the page logic: one entry of a custom item list edited.
    ''' </summary>
    Public Class ItemSourceEditItem
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxValue As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDisplayText As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDisplayText As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxExclusive As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxSelected As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button


        ''' <summary>
        ''' The item being edited, as the item source list holds it.
        ''' </summary>
        Public Property Item As CustomDataSourceItem
            Get
                Return New CustomDataSourceItem With {.Value = TextBoxValue.Text, .DisplayText = If(TextBoxDisplayText.Text = String.Empty, TextBoxValue.Text, TextBoxDisplayText.Text),
                    .Exclusive = CheckBoxExclusive.Checked, .Selected = CheckBoxSelected.Checked}
            End Get
            Set(value As CustomDataSourceItem)
                TextBoxValue.Text = value.Value
                TextBoxDisplayText.Text = value.DisplayText
                CheckBoxExclusive.Checked = value.Exclusive
                CheckBoxSelected.Checked = value.Selected
            End Set
        End Property

        Public Event ItemApplied As EventHandler
        Public Event ItemDeleted As EventHandler

        Protected Sub ButtonApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonApply.Click
            RaiseEvent ItemApplied(Me, EventArgs.Empty)
        End Sub

        Protected Sub ButtonDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDelete.Click
            RaiseEvent ItemDeleted(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
