''' <summary>
''' Code-behind of ~/Interface/GameHosting/GameKeys.aspx (ASP.interface_gamehosting_gamekeys_aspx): the controls its compiled class assigns.
''' </summary>
Public Class GameKeys
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents GameKeys1 As Web.GameHosting.GameKeys1

End Class
