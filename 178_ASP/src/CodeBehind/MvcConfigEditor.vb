''' <summary>
''' Code-behind of ~/Interface/GameHosting/MvcConfigEditor.aspx (ASP.interface_gamehosting_mvcconfigeditor_aspx): the controls its compiled class assigns.
''' </summary>
Public Class MvcConfigEditor
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents MvcConfigEditor1 As MvcConfigEditor1

End Class
