Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Login.ascx (markup in 060): signs the user in
    ''' through SolneZa.SDK.Session.Authenticate and shows why a login is refused.
    ''' </summary>
    Public Class Login1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents PanelLogin As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelLoginTitle As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelUserId As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxUserId As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelLanguage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListLanguages As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelTheme As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListTheme As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents CheckBoxRememberMe As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PlaceHolderBuiltInCaptcha As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PlaceHolderBuiltInCaptchaImage As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelBuiltInCaptchaCode As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxBuiltInCaptchaCode As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PlaceHolderReCaptcha As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents ButtonLogin As SolneZa.SDK.Web.UI.Button
        Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
        Protected WithEvents LabelJavascriptRequired As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLinkPasswordRecovery As SolneZa.SDK.Web.UI.HyperLink

        Protected Sub ButtonLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLogin.Click
            Dim result As SolneZa.SDK.Session.LoginResponse
            Try
                result = SolneZa.SDK.Session.Authenticate(TextBoxUserId.Text, TextBoxPassword.Text, CheckBoxRememberMe.Checked)
            Catch ex As Exception
                Message1.ShowErrorMessage(ex)
                Return
            End Try
            If result = SolneZa.SDK.Session.LoginResponse.Authenticated Then
                Response.Redirect(System.Web.Security.FormsAuthentication.GetRedirectUrl(TextBoxUserId.Text, CheckBoxRememberMe.Checked))
            Else
                Message1.ShowWarningMessage(result.ToString())
            End If
        End Sub

    End Class
End Namespace
