Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserPackageActions.ascx (ASP.interface_base_usercontrols_userpackageactions_ascx): sends the
    ''' package's user a mail template, suspends or enables the selected user package (or all the user's packages) and deletes it; the rows shown
    ''' follow the package's status.
    ''' </summary>
    Public Class UserPackageActions
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents LabelSendEmail As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListEmailTemplates As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LinkButtonSendEmail As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents PlaceHolderSendEmail As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LinkButtonSuspendUserPackage As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LabelSuspendDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRUserPackageSuspendUserPackage As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TRBelowUserPackageSuspendUserPackage As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LinkButtonSuspendAll As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LabelSuspendAllDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRUserPackageSuspendAll As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TRBelowUserPackageSuspendAll As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PlaceHolderActive As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LinkButtonEnableUserPackage As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LabelEnableDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRUserPackageEnableUserPackage As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TRBelowUserPackageEnableUserPackage As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LinkButtonEnableAll As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LabelEnableAllDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRUserPackageEnableAll As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TRBelowUserPackageEnableAll As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PlaceHolderInactive As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LinkButtonDelete As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LabelDeleteDescription As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelDeleteDescription2 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRUserPackageDelete As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TRBelowUserPackageDelete As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PlaceHolderDelete As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Try
                UserActions.FillEmailTemplates(DropDownListEmailTemplates)
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        Private Sub LinkButtonSendEmail_Click(sender As Object, e As EventArgs) Handles LinkButtonSendEmail.Click
            Try
                Dim selected As UserPackage = UserPackage.GetSelectedUserPackage()
                Dim owner As New User(selected.UserId)
                UserActions.SendEmailTemplate(DropDownListEmailTemplates.SelectedValue, owner, selected, owner)
                Message1.ShowMessage(SolneZa.SDK.Resources.Mail.MailMessage.Message_Sent)
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        Private Sub Page_PreRender(sender As Object, e As EventArgs) Handles Me.PreRender
            Try
                Dim selected As UserPackage = UserPackage.GetSelectedUserPackage()
                If selected Is Nothing OrElse selected.RowStatus = RowStatus.New Then
                    Visible = False
                    Return
                End If
                PlaceHolderActive.Visible = selected.Status <> PackageStatus.Suspended
                PlaceHolderInactive.Visible = selected.Status = PackageStatus.Suspended
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        ''' <summary>
        ''' The selected package, or with "all" every package of its user.
        ''' </summary>
        Private Function Packages(all As Boolean) As IEnumerable(Of UserPackage)
            Dim selected As UserPackage = UserPackage.GetSelectedUserPackage()
            If Not all Then Return {selected}
            Return UserPackage.GetUserPackages(selected.UserId).Cast(Of UserPackage)()
        End Function

        Private Sub LinkButtonSuspend_Click(sender As Object, e As EventArgs) Handles LinkButtonSuspendUserPackage.Click, LinkButtonSuspendAll.Click
            Try
                For Each package As UserPackage In Packages(sender Is LinkButtonSuspendAll)
                    package.Suspend(True)
                Next
                Message1.ShowMessage(If(sender Is LinkButtonSuspendAll, SolneZa.SDK.Resources.Objects.UserPackage.Message_SuspendedAll, SolneZa.SDK.Resources.Objects.UserPackage.Message_Suspended))
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        Private Sub LinkButtonEnable_Click(sender As Object, e As EventArgs) Handles LinkButtonEnableUserPackage.Click, LinkButtonEnableAll.Click
            Try
                For Each package As UserPackage In Packages(sender Is LinkButtonEnableAll)
                    package.Unsuspend(True)
                Next
                Message1.ShowMessage(If(sender Is LinkButtonEnableAll, SolneZa.SDK.Resources.Objects.UserPackage.Message_EnabledAll, SolneZa.SDK.Resources.Objects.UserPackage.Message_Enabled))
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        Private Sub LinkButtonDelete_Click(sender As Object, e As EventArgs) Handles LinkButtonDelete.Click
            Try
                If Not UserPackage.GetSelectedUserPackage().Delete() Then Message1.ShowMessage(SolneZa.SDK.Resources.Objects.UserPackage.Message_DeleteError)
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

    End Class
End Namespace
