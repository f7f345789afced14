Imports SolneZa.Support.SDK.Security

Namespace Web.Support

    ''' <summary>
    ''' Code-behind of ~/Interface/Support/UserControls/SubUserDetails.ascx (ASP.interface_support_usercontrols_subuserdetails_ascx):
    ''' whether the selected sub-user may view, and create or update, support tickets; kept in the
    ''' user's "support" module settings, where SupportSecurity reads them.
    ''' </summary>
    Public Class SubUserDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxViewSupportTickets As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxCreateSupportTickets As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Private Const SupportModuleKey As String = "support"

        Private Sub SubUserDetails_Load(sender As Object, e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim settings = SolneZa.SDK.Objects.User.GetSelectedUser().GetModuleSettings(SupportModuleKey)
            CheckBoxViewSupportTickets.Checked = CBool(settings.GetValue(SupportSecurity.SubUserViewTicketsKey, False))
            CheckBoxCreateSupportTickets.Checked = CBool(settings.GetValue(SupportSecurity.SubUserCreateTicketsKey, False))
        End Sub

        ''' <summary>A changed box is stored with the postback of the sub-user's page.</summary>
        Private Sub CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxViewSupportTickets.CheckedChanged, CheckBoxCreateSupportTickets.CheckedChanged
            Dim user = SolneZa.SDK.Objects.User.GetSelectedUser()
            Dim settings = user.GetModuleSettings(SupportModuleKey)
            settings.SetValue(SupportSecurity.SubUserViewTicketsKey, CheckBoxViewSupportTickets.Checked)
            settings.SetValue(SupportSecurity.SubUserCreateTicketsKey, CheckBoxCreateSupportTickets.Checked)
            user.SaveModuleSettings(SupportModuleKey, settings)
        End Sub

    End Class
End Namespace
