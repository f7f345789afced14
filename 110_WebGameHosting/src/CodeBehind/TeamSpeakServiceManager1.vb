''' <summary>
''' Code-behind of ~/Interface/GameHosting/CallBacks/TeamSpeakServiceManager.aspx (ASP.interface_gamehosting_callbacks_teamspeakservicemanager_aspx): the controls its compiled class assigns.
''' </summary>
Public Class TeamSpeakServiceManager1
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

End Class
