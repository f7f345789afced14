Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserSummary.ascx (ASP.interface_base_usercontrols_usersummary_ascx): how many users
    ''' and sub-admins the selected user owns, listed by name on their View links.
    ''' </summary>
    Public Class UserSummary
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents LabelUserCount As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelUserCountDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LinkButtonViewUsers As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents TableUserList As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents TRUserCount As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelSubAdminCount As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelSubAdminCountDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LinkButtonViewSubAdmins As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents TableSubAdminList As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents TRSubAdminCount As System.Web.UI.HtmlControls.HtmlTableRow

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            ' The counts keep no view state: they are shown on every request.
            Dim selected As User = User.GetSelectedUser()
            If selected Is Nothing Then Return
            LabelUserCountDisplay.Text = selected.GetSubUsers().Count.ToString()
            TRSubAdminCount.Visible = selected.UserType = UserType.Admin OrElse selected.IsTopLevelSubAdmin()
            If TRSubAdminCount.Visible Then LabelSubAdminCountDisplay.Text = selected.GetSubAdmins().Count.ToString()
        End Sub

        Private Sub LinkButtonViewUsers_Click(sender As Object, e As EventArgs) Handles LinkButtonViewUsers.Click
            ShowUsers(TableUserList, LinkButtonViewUsers, User.GetSelectedUser().GetSubUsers())
        End Sub

        Private Sub LinkButtonViewSubAdmins_Click(sender As Object, e As EventArgs) Handles LinkButtonViewSubAdmins.Click
            ShowUsers(TableSubAdminList, LinkButtonViewSubAdmins, User.GetSelectedUser().GetSubAdmins())
        End Sub

        ''' <summary>
        ''' Lists the users' names in the table in place of its View link.
        ''' </summary>
        Protected Shared Sub ShowUsers(table As System.Web.UI.HtmlControls.HtmlTable, viewLink As System.Web.UI.Control, users As ObjectList)
            viewLink.Visible = False
            For Each listed As User In users
                Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell()
                cell.InnerText = listed.UserName
                Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
                row.Cells.Add(cell)
                table.Rows.Add(row)
            Next
        End Sub

    End Class
End Namespace
