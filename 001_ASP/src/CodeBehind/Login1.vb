Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Login.ascx (markup in 060): signs the user in
    ''' through SolneZa.SDK.Session.Authenticate and shows why a login is refused; the language and
    ''' theme lists set the session's language and theme, and the built-in captcha asks for its code
    ''' when the security settings ask for it.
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

        Private ReadOnly Property BuiltInCaptcha As Boolean
            Get
                Return New SolneZa.SDK.Security.SecurityConfig().Captcha = SolneZa.SDK.Security.CaptchaType.BuiltIn
            End Get
        End Property

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            PlaceHolderBuiltInCaptcha.Visible = BuiltInCaptcha
            If IsPostBack Then Return
            DropDownListLanguages.DataSource = SolneZa.SDK.Objects.Language.GetLanguages()
            DropDownListLanguages.DataBind()
            Dim language As ListItem = If(DropDownListLanguages.Items.FindByValue(Globalization.CultureInfo.CurrentUICulture.Name), DropDownListLanguages.Items.FindByValue(SolneZa.SDK.Objects.Language.GetDefaultLanguageId()))
            If language IsNot Nothing Then DropDownListLanguages.SelectedValue = language.Value
            Dim themes As New IO.DirectoryInfo(Server.MapPath("~/themes/system"))
            If themes.Exists Then
                For Each theme In themes.GetDirectories()
                    DropDownListTheme.Items.Add(theme.Name)
                Next
            End If
            Dim selected As SolneZa.SDK.Web.Theme.SystemThemeInfo = If(themes.Exists, SolneZa.SDK.Web.Theme.GetSelectedSystemThemeInfo(), Nothing)
            If selected IsNot Nothing AndAlso DropDownListTheme.Items.FindByValue(selected.Name) IsNot Nothing Then DropDownListTheme.SelectedValue = selected.Name
            If BuiltInCaptcha Then ShowCaptcha()
        End Sub

        Private Sub DropDownListLanguages_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListLanguages.SelectedIndexChanged
            Session(SolneZa.SDK.Web.UI.Page.SessionLanguage) = DropDownListLanguages.SelectedValue
            Response.Redirect(Request.RawUrl)
        End Sub

        Private Sub DropDownListTheme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListTheme.SelectedIndexChanged
            SolneZa.SDK.Web.Theme.SetSelectedTheme(DropDownListTheme.SelectedValue)
            Response.Redirect(Request.RawUrl)
        End Sub

        ''' <summary>
        ''' A new built-in captcha code, kept in the session and drawn as the captcha's image.
        ''' </summary>
        Private Sub ShowCaptcha()
            Dim code As String = SolneZa.SDK.Misc.Random.RandomNumber(5)
            Session(PlaceHolderBuiltInCaptcha.ClientID) = code
            Using image As New Drawing.Bitmap(120, 40), graphics As Drawing.Graphics = Drawing.Graphics.FromImage(image), font As New Drawing.Font(Drawing.FontFamily.GenericMonospace, 20), stream As New IO.MemoryStream()
                graphics.Clear(Drawing.Color.White)
                graphics.DrawString(code, font, Drawing.Brushes.Black, 8, 4)
                image.Save(stream, Drawing.Imaging.ImageFormat.Png)
                PlaceHolderBuiltInCaptchaImage.Controls.Add(New HtmlControls.HtmlImage() With {.Src = "data:image/png;base64," & Convert.ToBase64String(stream.ToArray())})
            End Using
        End Sub

        Protected Sub ButtonLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLogin.Click
            Dim result As SolneZa.SDK.Session.LoginResponse
            If BuiltInCaptcha AndAlso Not TextBoxBuiltInCaptchaCode.Text.Trim().Equals(CStr(Session(PlaceHolderBuiltInCaptcha.ClientID))) Then
                Message1.ShowWarningMessage(LabelBuiltInCaptchaCode.Text)
                ShowCaptcha()
                Return
            End If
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
