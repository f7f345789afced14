''' <summary>
''' Code-behind of ~/Interface/GameHosting/EditGlobalGameVariable.aspx (ASP.interface_gamehosting_editglobalgamevariable_aspx): the controls its compiled class assigns.
''' </summary>
Public Class EditGlobalGameVariable
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents GameCustomVariableDetails1 As Web.GameHosting.GameCustomVariableDetails

End Class
