Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Languages.ascx (ASP.interface_base_usercontrols_languages_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class Languages1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents Grid1 As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents LabelFile As SolneZa.SDK.Web.UI.Label
        Protected WithEvents FileUploadLanguage As System.Web.UI.WebControls.FileUpload
        Protected WithEvents CheckBoxUpdateifExists As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LinkButtonImport As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents PanelImport As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
