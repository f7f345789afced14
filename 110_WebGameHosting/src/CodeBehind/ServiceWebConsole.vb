''' <summary>
''' Code-behind of ~/Interface/GameHosting/ServiceWebConsole.aspx (ASP.interface_gamehosting_servicewebconsole_aspx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceWebConsole
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents ServiceWebConsole As Web.GameHosting.ServiceWebConsole1

End Class
