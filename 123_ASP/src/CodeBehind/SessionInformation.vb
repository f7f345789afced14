Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/SessionInformation.ascx (ASP.interface_base_usercontrols_sessioninformation_ascx): shows
    ''' who is logged in, from where and since when, with the links the user's permissions allow, and
    ''' changes the user's password (current password, new one twice) from its links.
    ''' </summary>
    Public Class SessionInformation
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelLoggedInAs As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelUserid As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLoggedInFrom As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLoggedInFromIP As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLastLogin As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLastLoginDate As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLinkMyDetails As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents PlaceHolderEditOwnDetailsLink As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LinkButtonChangePassword As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents PlaceHolderChangePasswordLink As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PlaceHolderSessionInfo As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelCurrentPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCurrentPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelNewPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxNewPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelVerifyNewPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxVerifyNewPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LinkButtonCancelChangePassword As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LinkButtonApplyPasswordChange As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents PlaceHolderChangePassword As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
        Protected WithEvents LinkButtonPasswordChangedOK As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LinkButtonPasswordErrorOK As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents PlaceHolderMessage As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents XmlHttpPanel1 As SolneZa.SDK.Web.UI.XmlHttpPanel
        Protected WithEvents RadAjaxPanelSessionInfo As Telerik.Web.UI.RadAjaxPanel

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If Not IsPostBack Then ShowSessionInformation()
        End Sub

        ''' <summary>
        ''' Shows the current user's name, address and last login; nothing when nobody is logged in.
        ''' </summary>
        Protected Sub ShowSessionInformation()
            Dim current As User = SolneZa.SDK.Session.GetCurrentUser()
            If current Is Nothing Then
                PlaceHolderSessionInfo.Visible = False
                Return
            End If
            LabelUserid.Text = HttpUtility.HtmlEncode(current.UserName)
            LabelLoggedInFromIP.Text = HttpUtility.HtmlEncode(SolneZa.SDK.Session.GetUserIP())
            Dim lastLogin As DateTime = SolneZa.SDK.Session.GetLastLogin()
            If lastLogin.Year > 1900 Then
                LabelLastLoginDate.Text = HttpUtility.HtmlEncode(lastLogin.ToString() & " " & SolneZa.SDK.Session.GetLastLoginIp())
            End If
            PlaceHolderEditOwnDetailsLink.Visible = SecurityManager.CurrentUserHasPermission(StandardPermission.EditOwnProfile)
            PlaceHolderChangePasswordLink.Visible = SecurityManager.CurrentUserHasPermission(StandardPermission.ChangePassword)
        End Sub

        ''' <summary>
        ''' The password links: ChangePassword opens the form, CancelChangePassword goes back to the
        ''' session information, ApplyPasswordChange changes the password and shows the outcome.
        ''' </summary>
        Protected Sub ProcessPasswordLinkCommand(ByVal sender As Object, ByVal e As EventArgs)
            PlaceHolderMessage.Visible = False
            Select Case CType(sender, IButtonControl).CommandName
                Case "ChangePassword"
                    PlaceHolderSessionInfo.Visible = False
                    PlaceHolderChangePassword.Visible = True
                Case "CancelChangePassword"
                    PlaceHolderChangePassword.Visible = False
                    PlaceHolderSessionInfo.Visible = True
                    ShowSessionInformation()
                Case "ApplyPasswordChange"
                    PlaceHolderChangePassword.Visible = False
                    PlaceHolderMessage.Visible = True
                    Dim changed As Boolean = ChangePassword(SolneZa.SDK.Session.GetCurrentUser(), TextBoxCurrentPassword.Text, TextBoxNewPassword.Text, TextBoxVerifyNewPassword.Text)
                    LinkButtonPasswordChangedOK.Visible = changed
                    LinkButtonPasswordErrorOK.Visible = Not changed
            End Select
        End Sub

        ''' <summary>
        ''' Sets the user's new password when the current one matches and both new ones agree; the
        ''' user's password rules (SecurityConfig) refuse a password that breaks them.
        ''' </summary>
        Protected Function ChangePassword(current As User, currentPassword As String, newPassword As String, verifyPassword As String) As Boolean
            Try
                If current Is Nothing OrElse Not current.ComparePassword(currentPassword) Then
                    Throw New SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
                End If
                If String.IsNullOrEmpty(newPassword) Then Throw New Exception(SolneZa.SDK.Resources.Objects.User.Message_PasswordRequired)
                If newPassword <> verifyPassword Then Throw New Exception(SolneZa.SDK.Resources.Objects.User.Message_SaveError)
                If Not current.SetPassword(newPassword) Then Throw New Exception(SolneZa.SDK.Resources.Objects.User.Message_SaveError)
                Message1.ShowMessage(SolneZa.SDK.Resources.Objects.User.Message_SavedSelf)
                Return True
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
                Return False
            End Try
        End Function

    End Class
End Namespace
