Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/MassEmail.ascx (ASP.interface_base_usercontrols_massemail_ascx): the controls its compiled class assigns, and the
    ''' page logic: a mass mail: the recipients' control of the type chosen and the mail template, and the mails
    ''' it gives sent from the tool bar, in blocks with a pause between them.
    ''' </summary>
    Public Class MassEmail1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelEmailType As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListEmailType As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents PlaceHolderMailer As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelFromName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFromName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents TextBoxFromEmail As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorFromEmailValid As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents PlaceHolderMailTemplate As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents CheckBoxOnePerUser As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxSendSubUsers As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxForceView As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxDisableEmail As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelSendDelay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMaxBlock As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelEmails As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxEmailBlockDelay As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelSeconds As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


        Private _mailer As SolneZa.SDK.Web.UI.UserControl
        Private _template As MailTemplate

        Private ReadOnly Property ToolBarMessage As SolneZa.SDK.Web.UI.Message
            Get
                Return TabToolBar1.Message
            End Get
        End Property

        ''' <summary>
        ''' The recipients' control of each mail type.
        ''' </summary>
        Private Shared Function CreateMailer(ByVal emailType As String) As SolneZa.SDK.Web.UI.UserControl
            Select Case emailType
                Case "user" : Return New ASP.interface_base_usercontrols_usermassmailer_ascx()
                Case "service" : Return New ASP.interface_gamehosting_usercontrols_servicemassmailer_ascx()
                Case "teamspeak" : Return New ASP.interface_gamehosting_usercontrols_teamspeakservicemassmailer_ascx()
                Case Else : Return Nothing
            End Select
        End Function

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf TabToolBar1_ButtonClick
            TabToolBar1.ButtonDelete.Visible = False
            _template = New ASP.interface_base_usercontrols_mailtemplate_ascx() With {.ID = "MailTemplate1"}
            PlaceHolderMailTemplate.Controls.Add(_template)
            _template.InitializeAsUserControl(Page)
            LoadMailer()
        End Sub

        Protected Sub DropDownListEmailType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownListEmailType.SelectedIndexChanged
            LoadMailer()
        End Sub

        Private Sub LoadMailer()
            PlaceHolderMailer.Controls.Clear()
            _mailer = CreateMailer(DropDownListEmailType.SelectedValue)
            If _mailer Is Nothing Then Return
            _mailer.ID = "Mailer" & DropDownListEmailType.SelectedValue
            PlaceHolderMailer.Controls.Add(_mailer)
            _mailer.InitializeAsUserControl(Page)
            CType(_mailer, SolneZa.SDK.Mail.IMassMailer).Initialize()
        End Sub

        ''' <summary>
        ''' Sends the mass mail on the tool bar's Save button.
        ''' </summary>
        Protected Sub TabToolBar1_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" OrElse _mailer Is Nothing Then Return
            Page.Validate()
            If Not Page.IsValid Then Return

            Try
                Dim template As SolneZa.SDK.Mail.MailTemplate = _template.Template
                template.FromName = TextBoxFromName.Text
                template.FromEmail = TextBoxFromEmail.Text
                template.ForceViewNotification = CheckBoxForceView.Checked
                Dim messages = CType(_mailer, SolneZa.SDK.Mail.IMassMailer).GetMessages(CheckBoxSendSubUsers.Checked, template, Not CheckBoxOnePerUser.Checked)
                Dim block As Integer = NumericTextBoxMaxBlock.IntegerValue
                For i As Integer = 0 To messages.Length - 1
                    If block > 0 AndAlso i > 0 AndAlso i Mod block = 0 Then Threading.Thread.Sleep(NumericTextBoxEmailBlockDelay.IntegerValue * 1000)
                    messages(i).DontSendEmail = CheckBoxDisableEmail.Checked
                    messages(i).Send()
                Next
                ToolBarMessage.ShowMessage(String.Format(GetLocalResourceMessage("Message_SentFormat"), messages.Length))
            Catch ex As Exception
                ToolBarMessage.ShowErrorMessage(ex)
            End Try
        End Sub
    End Class
End Namespace
