''' <summary>
''' Code-behind of ~/Interface/GameHosting/UpdateServices.aspx (ASP.interface_gamehosting_updateservices_aspx): the controls its compiled class assigns.
''' </summary>
Public Class UpdateServices
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents UpdateServices1 As SolneZa.SDK.Web.UI.UserControl

End Class
