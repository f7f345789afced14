Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/MailTemplate.ascx (ASP.interface_base_usercontrols_mailtemplate_ascx): the controls its compiled class assigns, and the
    ''' page logic: a mail template's sender, recipients, subject and bodies edited (the roles the template holds are kept).
    ''' </summary>
    Public Class MailTemplate
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents LabelTemplateTitle As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRTitle As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelFromName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFromName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelFromEmail As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFromEmail As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorFromEmailValid As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelToEmails As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxToEmails As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelToRoles As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RolesTo As ASP.interface_base_usercontrols_objectselection_roles_ascx
        Protected WithEvents CheckBoxToRolesDontSave As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelCcEmails As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCcEmails As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCcRoles As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RolesCc As ASP.interface_base_usercontrols_objectselection_roles_ascx
        Protected WithEvents CheckBoxCcRolesDontSave As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelBccEmails As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxBccEmails As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelBccRoles As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RolesBcc As ASP.interface_base_usercontrols_objectselection_roles_ascx
        Protected WithEvents CheckBoxBccRolesDontSave As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PlaceHolderMessageTo As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelInsertVariable As SolneZa.SDK.Web.UI.Label
        Protected WithEvents Variables1 As ASP.interface_base_usercontrols_objectselection_variables_ascx
        Protected WithEvents HyperLinkInsertTemplate As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents LabelSubject As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxSubject As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorSubject As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelBody As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HiddenFieldCurrentLanguage As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents RadPanelBarBodyTemplate As Telerik.Web.UI.RadPanelBar

        Public Property TemplateTitle As String


        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            LabelTemplateTitle.Text = TemplateTitle
            TRTitle.Visible = Not String.IsNullOrEmpty(TemplateTitle)
        End Sub

        Private Shared Function SplitEmails(ByVal text As String) As List(Of String)
            Return text.Split(New Char() {","c, ";"c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(a) a.Trim()).Where(Function(a) a <> String.Empty).ToList()
        End Function

        Private Sub SetBody(ByVal id As String, ByVal value As String)
            Dim ctrl = SolneZa.SDK.Web.Utility.FindControlById(RadPanelBarBodyTemplate, id)
            If TypeOf ctrl Is Telerik.Web.UI.RadEditor Then CType(ctrl, Telerik.Web.UI.RadEditor).Content = value
            If TypeOf ctrl Is System.Web.UI.WebControls.TextBox Then CType(ctrl, System.Web.UI.WebControls.TextBox).Text = value
        End Sub

        Private Function GetBody(ByVal id As String) As String
            Dim ctrl = SolneZa.SDK.Web.Utility.FindControlById(RadPanelBarBodyTemplate, id)
            If TypeOf ctrl Is Telerik.Web.UI.RadEditor Then Return CType(ctrl, Telerik.Web.UI.RadEditor).Content
            If TypeOf ctrl Is System.Web.UI.WebControls.TextBox Then Return CType(ctrl, System.Web.UI.WebControls.TextBox).Text
            Return String.Empty
        End Function

        ''' <summary>
        ''' The template as the form holds it.
        ''' </summary>
        Public Property Template As SolneZa.SDK.Mail.MailTemplate
            Get
                Dim value As SolneZa.SDK.Mail.MailTemplate = If(ViewState("Template"), New SolneZa.SDK.Mail.MailTemplate())
                value.FromName = TextBoxFromName.Text
                value.FromEmail = TextBoxFromEmail.Text
                value.ToEmails = SplitEmails(TextBoxToEmails.Text)
                value.CcEmails = SplitEmails(TextBoxCcEmails.Text)
                value.BccEmails = SplitEmails(TextBoxBccEmails.Text)
                value.Subject = TextBoxSubject.Text
                value.HtmlBody = GetBody("RadEditorHtmlBody")
                value.TextBody = GetBody("TextBoxTextBody")
                Return value
            End Get
            Set(value As SolneZa.SDK.Mail.MailTemplate)
                ViewState("Template") = value
                TextBoxFromName.Text = value.FromName
                TextBoxFromEmail.Text = value.FromEmail
                TextBoxToEmails.Text = String.Join(", ", value.ToEmails)
                TextBoxCcEmails.Text = String.Join(", ", value.CcEmails)
                TextBoxBccEmails.Text = String.Join(", ", value.BccEmails)
                TextBoxSubject.Text = value.Subject
                SetBody("RadEditorHtmlBody", value.HtmlBody)
                SetBody("TextBoxTextBody", value.TextBody)
            End Set
        End Property
    End Class
End Namespace
