''' <summary>
''' Code-behind of ~/Interface/GameHosting/GameMailTemplates.aspx (ASP.interface_gamehosting_gamemailtemplates_aspx): the controls its compiled class assigns.
''' </summary>
Public Class GameMailTemplates
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents GameMailTemplates1 As Web.GameHosting.GameMailTemplates1

End Class
