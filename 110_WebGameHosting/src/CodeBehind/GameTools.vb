''' <summary>
''' Code-behind of ~/Interface/GameHosting/GameTools.aspx (ASP.interface_gamehosting_gametools_aspx): the controls its compiled class assigns.
''' </summary>
Public Class GameTools
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents GameTools1 As Web.GameHosting.GameTools1

End Class
