Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Themes.ascx (ASP.interface_base_usercontrols_themes_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class Themes1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents Grid1 As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents LabelFile As SolneZa.SDK.Web.UI.Label
        Protected WithEvents FileUploadTheme As System.Web.UI.WebControls.FileUpload
        Protected WithEvents LabelUpdateExisting As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListUpdateTheme As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents TRUpdateExisting As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LinkButtonImport As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents HiddenFieldImportType As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents PanelImport As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
