Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserInformation.ascx (ASP.interface_base_usercontrols_userinformation_ascx): the selected
    ''' user's owner, e-mail, last login, status and notes, the summary of a sub-admin's users and the
    ''' user's actions.
    ''' </summary>
    Public Class UserInformation
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents TabUserInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabUserSummary As Telerik.Web.UI.RadTab
        Protected WithEvents TabUserActions As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripUserHome As Telerik.Web.UI.RadTabStrip
        Protected WithEvents LabelOwnerId As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOwnerIdDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLinkOwnerIdDisplay As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents LabelUserEmail As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLinkUserEmailDisplay As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents LabelLastLogin As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLastLoginDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelUserStatus As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelUserStatusDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelNotes As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxLabelNotes As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TRNotes As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
        Protected WithEvents PageViewUserInfo As Telerik.Web.UI.RadPageView
        Protected WithEvents PlaceHolderSummary As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PageViewUserSummary As Telerik.Web.UI.RadPageView
        Protected WithEvents PlaceHolderActions As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PanelActions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PageViewUserActions As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageUserHome As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            PlaceHolderActions.Controls.Add(LoadControl("~/Interface/Base/UserControls/UserActions.ascx"))
            If IsPostBack Then Return
            Try
                ShowUser(User.GetSelectedUser())
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
                PanelContainer.Enabled = False
            End Try
        End Sub

        Protected Sub ShowUser(selected As User)
            If selected.OwnerId > 0 Then
                LabelOwnerIdDisplay.Visible = False
                HyperLinkOwnerIdDisplay.Visible = True
                HyperLinkOwnerIdDisplay.Text = HttpUtility.HtmlEncode(selected.OwnerIdFriendlyName)
            Else
                LabelOwnerIdDisplay.Visible = True
                HyperLinkOwnerIdDisplay.Visible = False
            End If
            HyperLinkUserEmailDisplay.Text = HttpUtility.HtmlEncode(selected.Email1)
            HyperLinkUserEmailDisplay.NavigateUrl = "mailto:" & selected.Email1
            If selected.LastLogin.Year > 1900 Then LabelLastLoginDisplay.Text = HttpUtility.HtmlEncode(selected.LastLogin.ToString() & " " & selected.LastLoginIp)
            LabelUserStatusDisplay.Text = selected.Status.ToString()
            TextBoxLabelNotes.Text = selected.Notes
            TRNotes.Visible = Not String.IsNullOrEmpty(selected.Notes)
            Dim isSubAdmin As Boolean = selected.UserType = UserType.SubAdmin
            TabUserSummary.Visible = isSubAdmin
            If isSubAdmin Then PlaceHolderSummary.Controls.Add(LoadControl("~/Interface/Base/UserControls/UserSummary.ascx"))
        End Sub

    End Class
End Namespace
