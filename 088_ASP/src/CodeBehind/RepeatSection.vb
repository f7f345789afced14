Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/RepeatSection.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_repeatsection_ascx): the controls its compiled class assigns and the handlers it wires.
    ''' </summary>
    Public Class RepeatSection
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TDAddNewEnableSelection As System.Web.UI.HtmlControls.HtmlTableCell
        Protected WithEvents LinkButtonAddNew As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents TRAddNew As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents RepeaterControl As System.Web.UI.WebControls.Repeater

        Public Property CanDisplay As Boolean
        Public Property EnableSelection As Boolean

        Protected ReadOnly Property Message_MoveDown As String
            Get
                Return GetLocalResourceMessage("Message_MoveDown")
            End Get
        End Property

        Protected ReadOnly Property Message_MoveUp As String
            Get
                Return GetLocalResourceMessage("Message_MoveUp")
            End Get
        End Property

        Protected Sub DeleteItem(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

        Protected Sub LinkButtonLoad(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

        Protected Sub MoveItem(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

    End Class
End Namespace
