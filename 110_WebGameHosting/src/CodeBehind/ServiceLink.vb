''' <summary>
''' Code-behind of ~/Interface/GameHosting/ServiceLink.aspx (ASP.interface_gamehosting_servicelink_aspx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceLink
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents CustomLink As System.Web.UI.HtmlControls.HtmlGenericControl

End Class
