Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserActions.ascx (ASP.interface_base_usercontrols_useractions_ascx): sends the
    ''' selected user a mail template, suspends or enables the selected user (alone or with the users below), turns off the user's two-step
    ''' verification and links to the user's deletion; the rows shown follow the user's status.
    ''' </summary>
    Public Class UserActions
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelSendEmail As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListEmailTemplates As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LinkButtonSendEmail As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LinkButtonSuspendUser As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LabelSuspendDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRUserSuspendUser As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TRBelowUserSuspendUser As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LinkButtonSuspendAll As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LabelSuspendAllDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRUserSuspendAll As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TRBelowUserSuspendAll As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PlaceHolderActive As System.Web.UI.WebControls.PlaceHolder
        Protected WithEvents LinkButtonEnableUser As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LabelEnableDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRUserEnableUser As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TRBelowUserEnableUser As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LinkButtonEnableAll As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LabelEnableAllDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRUserEnableAll As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TRBelowUserEnableAll As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PlaceHolderInactive As System.Web.UI.WebControls.PlaceHolder
        Protected WithEvents LinkButtonDisableTwoStep As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LabelDisableTwoStep As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRDisableTwoStep As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TRBelowDisableTwoStep As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents HyperLinkDelete As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents LabelDeleteDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelDeleteDescription2 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRUserDelete As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TRBelowUserDelete As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Try
                FillEmailTemplates(DropDownListEmailTemplates)
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        ''' <summary>
        ''' The enabled mail templates of the signed-in user's owner, keyed by their unique key.
        ''' </summary>
        Friend Shared Sub FillEmailTemplates(list As SolneZa.SDK.Web.UI.DropDownList)
            list.DataSource = CustomMailTemplate.GetCustomMailTemplates().Cast(Of CustomMailTemplate)().Where(Function(t) t.Enabled).ToList()
            list.DataBind()
        End Sub

        ''' <summary>
        ''' Sends the template the key names to the user, its variables filled from the given objects
        ''' and its sender from the template owner's company information.
        ''' </summary>
        Friend Shared Sub SendEmailTemplate(templateKey As String, recipient As User, ParamArray objects As ObjectBase())
            Dim template As CustomMailTemplate = CType(CustomMailTemplate.GetCustomMailTemplates().FindByUniqueKey(templateKey), CustomMailTemplate)
            Dim script As New SolneZa.SDK.Scripting.ScriptUtility(New ObjectList(objects))
            recipient.SendMessage(script.ProcessDynamicMailTemplate(New SolneZa.SDK.Mail.CompanyInfo(template.UserId), template.Template, True))
        End Sub

        Private Sub LinkButtonSendEmail_Click(sender As Object, e As EventArgs) Handles LinkButtonSendEmail.Click
            Try
                Dim selected As User = User.GetSelectedUser()
                SendEmailTemplate(DropDownListEmailTemplates.SelectedValue, selected, selected)
                Message1.ShowMessage(SolneZa.SDK.Resources.Mail.MailMessage.Message_Sent)
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        Private Sub Page_PreRender(sender As Object, e As EventArgs) Handles Me.PreRender
            Try
                ShowActions(User.GetSelectedUser())
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        ''' <summary>
        ''' An active user can be suspended, a suspended one enabled; two-step can be turned off only
        ''' where the user has it on.
        ''' </summary>
        Protected Sub ShowActions(selected As User)
            If selected Is Nothing Then
                Visible = False
                Return
            End If
            Dim suspended As Boolean = selected.Status = UserStatus.Suspended
            PlaceHolderActive.Visible = Not suspended
            PlaceHolderInactive.Visible = suspended
            TRDisableTwoStep.Visible = selected.RequiresTwoStepVerification
            TRBelowDisableTwoStep.Visible = TRDisableTwoStep.Visible
        End Sub

        Private Sub LinkButtonSuspendUser_Click(sender As Object, e As EventArgs) Handles LinkButtonSuspendUser.Click, LinkButtonSuspendAll.Click
            Try
                User.GetSelectedUser().Suspend(sender Is LinkButtonSuspendAll, True)
                Message1.ShowMessage(If(sender Is LinkButtonSuspendAll, SolneZa.SDK.Resources.Objects.User.Message_SuspendedAll, SolneZa.SDK.Resources.Objects.User.Message_Suspended))
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        Private Sub LinkButtonEnableUser_Click(sender As Object, e As EventArgs) Handles LinkButtonEnableUser.Click, LinkButtonEnableAll.Click
            Try
                User.GetSelectedUser().Enable(sender Is LinkButtonEnableAll, True)
                Message1.ShowMessage(If(sender Is LinkButtonEnableAll, SolneZa.SDK.Resources.Objects.User.Message_EnabledAll, SolneZa.SDK.Resources.Objects.User.Message_Enabled))
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        Private Sub LinkButtonDisableTwoStep_Click(sender As Object, e As EventArgs) Handles LinkButtonDisableTwoStep.Click
            Try
                Dim selected As User = User.GetSelectedUser()
                selected.RequiresTwoStepVerification = False
                selected.Save()
                Message1.ShowMessage(SolneZa.SDK.Resources.Objects.User.Message_TwoStepDisabled)
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

    End Class
End Namespace
