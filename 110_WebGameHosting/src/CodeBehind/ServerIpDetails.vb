''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServerIpDetails.ascx (ASP.interface_gamehosting_usercontrols_serveripdetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServerIpDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents CheckBoxUseNewGameServers As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxUseNewVoiceServers As SolneZa.SDK.Web.UI.CheckBox

End Class
