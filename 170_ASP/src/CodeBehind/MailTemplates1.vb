Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/MailTemplates.ascx (ASP.interface_base_usercontrols_mailtemplates_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class MailTemplates1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents GridMailTemplates As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents LabelBaseTemplate As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListBaseTemplates As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LinkButtonNew As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents PanelNewMailTemplate As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
