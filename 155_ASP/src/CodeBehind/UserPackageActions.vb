Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserPackageActions.ascx (ASP.interface_base_usercontrols_userpackageactions_ascx): the controls its compiled class assigns.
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

    End Class
End Namespace
