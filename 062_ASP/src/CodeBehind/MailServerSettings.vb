Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/MailServerSettings.aspx (ASP.interface_base_mailserversettings_aspx): the controls its compiled class assigns, and the
    ''' page's logic: the outgoing mail settings shown and saved, and a test mail sent with them.
    ''' </summary>
    Public Class MailServerSettings
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents TabMailSettings As Telerik.Web.UI.RadTab
        Protected WithEvents TabMailTest As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripMailSettings As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents CheckBoxUseDefault As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRUseDefaults As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxSendFromMaster As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelSendMethod As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadioButtonSmtp As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonHttp As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents LabelTlsMode As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListTlsMode As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelMailServer As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxMailServer As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorMailServer As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelMailServerPort As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxPort As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelUserName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxUserName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelFromEmail As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFromEmail As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorFromEmailValid As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents RequiredFieldValidatorFromEmailRequired As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents PlaceHolderDefaults As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelFromName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFromName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PageViewMailSettings As Telerik.Web.UI.RadPageView
        Protected WithEvents Label1 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxSendTestTo As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents ButtonTest As SolneZa.SDK.Web.UI.Button
        Protected WithEvents RegularExpressionValidatorTestEmailValid As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents RequiredFieldValidatorTestEmailRequired As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents PageViewMailTest As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageMailSettings As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Private ReadOnly Property ToolBarMessage As SolneZa.SDK.Web.UI.Message
            Get
                Return TabToolBar1.Message
            End Get
        End Property

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf TabToolBar1_ButtonClick
            TabToolBar1.ButtonDelete.Visible = False
            If IsPostBack Then Return

            DropDownListTlsMode.DataSource = [Enum].GetNames(GetType(SolneZa.SDK.Mail.SecureSmtpMode))
            DropDownListTlsMode.DataBind()

            Dim config As New SolneZa.SDK.Mail.MailConfig()
            ' The administrator's settings are the defaults the others take, so only others see the box.
            TRUseDefaults.Visible = config.UserId <> SolneZa.SDK.Security.SecurityManager.SystemUserId
            CheckBoxUseDefault.Checked = config.UseDefault
            CheckBoxSendFromMaster.Checked = config.SendFromMaster
            RadioButtonSmtp.Checked = config.SendMethod = SolneZa.SDK.Mail.SendMailMethod.Smtp
            RadioButtonHttp.Checked = config.SendMethod = SolneZa.SDK.Mail.SendMailMethod.Http
            DropDownListTlsMode.SelectedValue = config.SecureMode.ToString()
            TextBoxMailServer.Text = config.MailServer
            NumericTextBoxPort.Text = config.MailServerPort.ToString()
            TextBoxUserName.Text = config.AuthenticateUser
            TextBoxFromEmail.Text = config.DefaultFromEmail
            TextBoxFromName.Text = config.DefaultFromName
            PlaceHolderDefaults.Visible = Not (TRUseDefaults.Visible And config.UseDefault)
        End Sub

        Protected Sub CheckBoxUseDefault_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBoxUseDefault.CheckedChanged
            PlaceHolderDefaults.Visible = Not CheckBoxUseDefault.Checked
        End Sub

        ''' <summary>
        ''' The settings as the form holds them; the password box posts nothing back, so an empty
        ''' one keeps the stored password.
        ''' </summary>
        Private Function GetConfig() As SolneZa.SDK.Mail.MailConfig
            Dim config As New SolneZa.SDK.Mail.MailConfig()
            config.UseDefault = TRUseDefaults.Visible And CheckBoxUseDefault.Checked
            config.SendFromMaster = CheckBoxSendFromMaster.Checked
            config.SendMethod = If(RadioButtonHttp.Checked, SolneZa.SDK.Mail.SendMailMethod.Http, SolneZa.SDK.Mail.SendMailMethod.Smtp)
            config.SecureMode = CType([Enum].Parse(GetType(SolneZa.SDK.Mail.SecureSmtpMode), DropDownListTlsMode.SelectedValue), SolneZa.SDK.Mail.SecureSmtpMode)
            config.MailServer = TextBoxMailServer.Text
            config.MailServerPort = NumericTextBoxPort.IntegerValue
            config.AuthenticateUser = TextBoxUserName.Text
            If TextBoxPassword.Text <> String.Empty Then config.AuthenticatePassword = TextBoxPassword.Text
            config.DefaultFromEmail = TextBoxFromEmail.Text
            config.DefaultFromName = TextBoxFromName.Text
            Return config
        End Function

        ''' <summary>
        ''' Saves the settings on the tool bar's Save button.
        ''' </summary>
        Protected Sub TabToolBar1_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Validate("SmtpSettings")
            If Not IsValid Then Return

            Try
                GetConfig().Save()
                ToolBarMessage.ShowMessage(GetLocalResourceObjectText("Message_Saved"))
            Catch ex As Exception
                ToolBarMessage.ShowErrorMessage(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Sends a test mail to the address given, with the settings the form holds.
        ''' </summary>
        Protected Sub ButtonTest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonTest.Click
            Validate("TestSettings")
            If Not IsValid Then Return

            Try
                Dim mail As New SolneZa.SDK.Mail.MailMessage()
                mail.AddTo(TextBoxSendTestTo.Text)
                mail.Subject = GetLocalResourceObjectText("Message_TestSubject")
                mail.TextBody = GetLocalResourceObjectText("Message_TestBody")
                mail.Send(GetConfig())
                ToolBarMessage.ShowMessage(GetLocalResourceObjectText("Message_TestSent"))
            Catch ex As Exception
                ToolBarMessage.ShowErrorMessage(ex)
            End Try
        End Sub

        ''' <summary>
        ''' The page's local resource text, or its key where the page has none.
        ''' </summary>
        Private Function GetLocalResourceObjectText(ByVal key As String) As String
            Try
                Return GetLocalResourceObject(key).ToString()
            Catch
                Return key
            End Try
        End Function

    End Class
End Namespace
