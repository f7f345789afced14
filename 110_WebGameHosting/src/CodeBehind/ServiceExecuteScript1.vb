''' <summary>
''' Code-behind of ~/Interface/GameHosting/ServiceExecuteScript.aspx (ASP.interface_gamehosting_serviceexecutescript_aspx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceExecuteScript1
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents ServiceExecuteScript1 As Web.GameHosting.ServiceExecuteScript

End Class
