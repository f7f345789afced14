Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserActions.ascx (ASP.interface_base_usercontrols_useractions_ascx): the controls its compiled class assigns.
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

    End Class
End Namespace
