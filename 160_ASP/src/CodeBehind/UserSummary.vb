Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserSummary.ascx (ASP.interface_base_usercontrols_usersummary_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class UserSummary
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents LabelUserCount As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelUserCountDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LinkButtonViewUsers As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents TableUserList As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents TRUserCount As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelSubAdminCount As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelSubAdminCountDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LinkButtonViewSubAdmins As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents TableSubAdminList As System.Web.UI.HtmlControls.HtmlTable
        Protected WithEvents TRSubAdminCount As System.Web.UI.HtmlControls.HtmlTableRow

    End Class
End Namespace
