''' <summary>
''' Code-behind of ~/Interface/GameHosting/ServiceActions.aspx (ASP.interface_gamehosting_serviceactions_aspx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceActions
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents ServiceActions1 As ASP.interface_gamehosting_usercontrols_serviceactions_ascx

End Class
