Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/PermissionsBuilder.aspx (ASP.interface_base_permissionsbuilder_aspx): parses a permission
    ''' string into its groups and permissions, lets them be added, changed and deleted, and writes the
    ''' string back ("Get Source").
    ''' </summary>
    Public Class PermissionsBuilder
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents TextBoxSource As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents TextBoxUpdatedSource As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents ButtonParse As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonGetSource As SolneZa.SDK.Web.UI.Button
        Protected WithEvents RepeaterGroups As System.Web.UI.WebControls.Repeater
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Protected Sub ButtonAddGroup_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim groups As List(Of List(Of SolneZa.SDK.Security.PermissionInfo)) = CurrentGroups()
            groups.Add(New List(Of SolneZa.SDK.Security.PermissionInfo)())
            BindGroups(groups)
        End Sub

        Private Sub ButtonParse_Click(sender As Object, e As EventArgs) Handles ButtonParse.Click
            BindGroups(New SolneZa.SDK.Security.PermissionsParser(TextBoxSource.Text).Groups.Select(Function(g) New List(Of SolneZa.SDK.Security.PermissionInfo)(g.Permissions)).ToList())
        End Sub

        Private Sub ButtonGetSource_Click(sender As Object, e As EventArgs) Handles ButtonGetSource.Click
            TextBoxUpdatedSource.Text = GetSource(CurrentGroups())
        End Sub

        ''' <summary>
        ''' The groups as the permission strings hold them: (…) per group, {…} per permission.
        ''' </summary>
        Public Shared Function GetSource(groups As List(Of List(Of SolneZa.SDK.Security.PermissionInfo))) As String
            Return String.Concat(groups.Select(Function(g) "(" & String.Concat(g.Select(Function(p) Web.Base.PermissionInfo.GetSource(p))) & ")"))
        End Function

        ''' <summary>
        ''' The groups and permissions as the controls show them.
        ''' </summary>
        Protected Function CurrentGroups() As List(Of List(Of SolneZa.SDK.Security.PermissionInfo))
            Dim groups As New List(Of List(Of SolneZa.SDK.Security.PermissionInfo))
            For Each groupItem As RepeaterItem In RepeaterGroups.Items
                Dim permissions As New List(Of SolneZa.SDK.Security.PermissionInfo)
                For Each permissionItem As RepeaterItem In CType(groupItem.FindControl("RepeaterPermissions"), Repeater).Items
                    permissions.Add(CType(permissionItem.FindControl("PermissionInfo1"), Web.Base.PermissionInfo).Permission)
                Next
                groups.Add(permissions)
            Next
            Return groups
        End Function

        Protected Sub BindGroups(groups As List(Of List(Of SolneZa.SDK.Security.PermissionInfo)))
            RepeaterGroups.DataSource = groups
            RepeaterGroups.DataBind()
        End Sub

        Private Sub RepeaterGroups_ItemCreated(sender As Object, e As RepeaterItemEventArgs) Handles RepeaterGroups.ItemCreated
            Dim permissions = TryCast(e.Item.FindControl("RepeaterPermissions"), Repeater)
            If permissions Is Nothing Then Return
            AddHandler permissions.ItemDataBound, AddressOf RepeaterPermissions_ItemDataBound
            AddHandler permissions.ItemCommand, AddressOf RepeaterPermissions_ItemCommand
        End Sub

        Private Sub RepeaterGroups_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles RepeaterGroups.ItemDataBound
            Dim permissions = TryCast(e.Item.FindControl("RepeaterPermissions"), Repeater)
            If permissions Is Nothing Then Return
            permissions.DataSource = e.Item.DataItem
            permissions.DataBind()
        End Sub

        Private Sub RepeaterPermissions_ItemDataBound(sender As Object, e As RepeaterItemEventArgs)
            Dim info = TryCast(e.Item.FindControl("PermissionInfo1"), Web.Base.PermissionInfo)
            If info IsNot Nothing Then info.Permission = CType(e.Item.DataItem, SolneZa.SDK.Security.PermissionInfo)
        End Sub

        ''' <summary>
        ''' A group's Add Permission and Delete Group buttons.
        ''' </summary>
        Private Sub RepeaterGroups_ItemCommand(source As Object, e As RepeaterCommandEventArgs) Handles RepeaterGroups.ItemCommand
            Dim groups As List(Of List(Of SolneZa.SDK.Security.PermissionInfo)) = CurrentGroups()
            Select Case e.CommandName
                Case "AddPermission"
                    groups(e.Item.ItemIndex).Add(New SolneZa.SDK.Security.PermissionInfo())
                Case "DeleteGroup"
                    groups.RemoveAt(e.Item.ItemIndex)
                Case Else
                    Return
            End Select
            BindGroups(groups)
        End Sub

        ''' <summary>
        ''' A permission's Delete Permission button.
        ''' </summary>
        Private Sub RepeaterPermissions_ItemCommand(source As Object, e As RepeaterCommandEventArgs)
            If e.CommandName <> "DeletePermission" Then Return
            Dim groups As List(Of List(Of SolneZa.SDK.Security.PermissionInfo)) = CurrentGroups()
            Dim groupIndex As Integer = CType(CType(source, Control).NamingContainer, RepeaterItem).ItemIndex
            groups(groupIndex).RemoveAt(e.Item.ItemIndex)
            BindGroups(groups)
        End Sub

    End Class
End Namespace
