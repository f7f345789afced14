Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.DynamicForms

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemSourceEditRCon.ascx (ASP.interface_base_usercontrols_dynamicforms_formbuilder_common_itemsourceeditrcon_ascx): the controls its compiled class assigns, and the page logic: one remote console command of an item source edited.
    ''' </summary>
    Public Class ItemSourceEditRCon
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxValue As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button


        ''' <summary>
        ''' The remote console command being edited.
        ''' </summary>
        Public Property Item As CustomDataRConCommand
            Get
                Return New CustomDataRConCommand With {.Command = TextBoxValue.Text}
            End Get
            Set(value As CustomDataRConCommand)
                TextBoxValue.Text = value.Command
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
