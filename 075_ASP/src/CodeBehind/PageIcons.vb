Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/PageIcons.ascx (ASP.interface_base_usercontrols_pageicons_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class PageIcons
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelHeader As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DivHeader As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents RadToolBarPageIcons As Telerik.Web.UI.RadToolBar
        Protected WithEvents ExtraRows As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents DivFooter As System.Web.UI.HtmlControls.HtmlGenericControl

    End Class
End Namespace
