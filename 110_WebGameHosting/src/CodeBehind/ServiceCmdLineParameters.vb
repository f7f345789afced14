''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceCmdLineParameters.ascx (ASP.interface_gamehosting_usercontrols_servicecmdlineparameters_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceCmdLineParameters
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents FormViewer1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

End Class
