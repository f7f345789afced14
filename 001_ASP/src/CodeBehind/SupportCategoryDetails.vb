Imports SolneZa.SDK.Objects
Imports SolneZa.Support.SDK.Objects

Namespace Web.Support

    ''' <summary>
    ''' Code-behind of ~/userfiles/support/solneza/userControls/supportCategoryDetails.ascx (markup in
    ''' 126): the edit form of a support category (department) in the support settings' category grid;
    ''' the grid hands the category in as DataItem (Nothing for a new one). Apply saves its name and
    ''' the sub-admins that see its tickets, Delete deletes it (the SDK refuses while tickets use it).
    ''' </summary>
    Public Class SupportCategoryDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelCategoryName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCategoryName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorCategoryName As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelSubAdminAccess As SolneZa.SDK.Web.UI.Label
        Protected WithEvents ListBoxSubAdminAccess As SolneZa.SDK.Web.UI.ListBox
        Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

        ''' <summary>The category being edited; Nothing for a new one.</summary>
        Public Property DataItem As Object

        Private ReadOnly Property Category As SupportCategory
            Get
                Return TryCast(DataItem, SupportCategory)
            End Get
        End Property

        Private Sub SupportCategoryDetails_DataBinding(sender As Object, e As EventArgs) Handles Me.DataBinding
            ButtonDelete.Visible = Category IsNot Nothing
            Dim ownerId As Integer = If(Category Is Nothing, New SupportCategory().UserId, Category.UserId)
            ' The sub-admins the category's tickets can go to: the users of the owner's sub-admin
            ' roles, as SupportTicket mails them.
            Dim subAdminRoles = Role.GetRoles(ownerId).Cast(Of Role)().Where(Function(r) r.IsSubAdminRole).Select(Function(r) r.RoleId).ToArray()
            If subAdminRoles.Length > 0 Then
                For Each subAdmin As User In User.GetUsersByRole(subAdminRoles)
                    ListBoxSubAdminAccess.Items.Add(New ListItem(subAdmin.UserName, CStr(subAdmin.UserId)))
                Next
            End If
            If Category Is Nothing Then Return
            TextBoxCategoryName.Text = Category.Name
            For Each item As ListItem In ListBoxSubAdminAccess.Items
                item.Selected = Array.IndexOf(Category.SubAdmins, item.Value) <> -1
            Next
        End Sub

        ''' <summary>Saves the category's name and sub-admins; a new one gets the next id of its owner.</summary>
        Protected Sub ButtonApply_Click(sender As Object, e As EventArgs) Handles ButtonApply.Click
            If Not Page.IsValid Then Return
            Try
                Dim saved As SupportCategory = Category
                If saved Is Nothing Then
                    saved = New SupportCategory()
                    saved.GenerateKey()
                End If
                saved.Name = TextBoxCategoryName.Text
                saved.SubAdmins = (From item As ListItem In ListBoxSubAdminAccess.Items Where item.Selected Select item.Value).ToArray()
                If saved.Save() Then DataItem = saved
            Catch ex As Exception
                ShowError(ex)
            End Try
        End Sub

        Protected Sub ButtonDelete_Click(sender As Object, e As EventArgs) Handles ButtonDelete.Click
            If Category Is Nothing Then Return
            Try
                Category.Delete()
            Catch ex As Exception
                ShowError(ex)
            End Try
        End Sub

        Private Sub ShowError(ex As Exception)
            If Message Is Nothing Then Throw ex
            Message.ShowErrorMessage(ex.Message, ex)
        End Sub

    End Class
End Namespace
