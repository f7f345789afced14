''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/UserPackageDetails.ascx (ASP.interface_gamehosting_usercontrols_userpackagedetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class UserPackageDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents CheckBoxUseIpsForGameServers As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxUseIpsForVoiceServers As SolneZa.SDK.Web.UI.CheckBox

End Class
