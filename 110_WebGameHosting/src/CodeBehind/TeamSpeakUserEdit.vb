''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/Grid/TeamSpeakUserEdit.ascx (ASP.interface_gamehosting_usercontrols_grid_teamspeakuseredit_ascx): the controls its compiled class assigns.
''' </summary>
Public Class TeamSpeakUserEdit
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelIdDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxAdmin As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRAdmin As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelUserName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUserName As SolneZa.SDK.Web.UI.TextBoxLabel
    Protected WithEvents LabelPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRPassword As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRDescription As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents ButtonSave As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

End Class
