''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/MvcConfigEditor.ascx (no markup in the
''' source), shown by the MvcConfigEditor page.
''' </summary>
Public Class MvcConfigEditor1
    Inherits SolneZa.SDK.Web.UI.UserControl

End Class
