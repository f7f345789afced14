Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/SessionInformation.ascx (ASP.interface_base_usercontrols_sessioninformation_ascx): the controls its compiled class assigns and the handlers it wires.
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

        Protected Sub ProcessPasswordLinkCommand(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

    End Class
End Namespace
