''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceWebConsole.ascx (ASP.interface_gamehosting_usercontrols_servicewebconsole_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceWebConsole1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadPaneTop As Telerik.Web.UI.RadPane
    Protected WithEvents RadPaneBottom As Telerik.Web.UI.RadPane
    Protected WithEvents RadSplitter1 As Telerik.Web.UI.RadSplitter

End Class
