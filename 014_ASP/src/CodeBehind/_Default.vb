Namespace Web.Configuration

    ''' <summary>
    ''' Code-behind of ~/Interface/Configuration/Default.aspx (ASP.interface_configuration_default_aspx): the controls its compiled class assigns.
    ''' </summary>
    Public Class _Default
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents Head1 As System.Web.UI.HtmlControls.HtmlHead
        Protected WithEvents Configuration1 As Web.Configuration.Configuration
        Protected WithEvents aspnetForm As System.Web.UI.HtmlControls.HtmlForm

    End Class
End Namespace
