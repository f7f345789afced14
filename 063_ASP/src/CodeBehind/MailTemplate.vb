Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/MailTemplate.ascx (ASP.interface_base_usercontrols_mailtemplate_ascx): the controls its compiled class assigns.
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

    End Class
End Namespace
