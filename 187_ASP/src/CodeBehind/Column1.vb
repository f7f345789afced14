''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/DynamicForms/FormViewer/Column.ascx (ASP.interface_base_usercontrols_dynamicforms_formviewer_column_ascx): the controls its compiled class assigns.
''' </summary>
Public Class Column1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TRTopRow As System.Web.UI.HtmlControls.HtmlTableRow

End Class
