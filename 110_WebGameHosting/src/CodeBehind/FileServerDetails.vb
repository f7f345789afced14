''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/FileServerDetails.ascx (ASP.interface_gamehosting_usercontrols_fileserverdetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class FileServerDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents CheckBoxEnableGameDownload As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelPathToGameFiles As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxPathToGameFiles As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PanelGameDownloadDetails As SolneZa.SDK.Web.UI.Panel

End Class
