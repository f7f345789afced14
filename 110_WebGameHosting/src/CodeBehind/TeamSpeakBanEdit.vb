''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/Grid/TeamSpeakBanEdit.ascx (ASP.interface_gamehosting_usercontrols_grid_teamspeakbanedit_ascx): the controls its compiled class assigns.
''' </summary>
Public Class TeamSpeakBanEdit
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelIpAddress As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxIpAddress As SolneZa.SDK.Web.UI.MaskedTextBox
    Protected WithEvents LabelBanMinutes As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxIpBanTime As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents ButtonSave As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

End Class
