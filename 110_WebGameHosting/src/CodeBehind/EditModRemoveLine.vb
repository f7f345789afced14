''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/EditModRemoveLine.ascx (ASP.interface_gamehosting_usercontrols_editmodremoveline_ascx): the controls its compiled class assigns.
''' </summary>
Public Class EditModRemoveLine
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelOperatingSystem As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownOperatingSystem As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelEvent As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListEvent As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelFile As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFile As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelFindLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFindLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxRegEx As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxError As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

End Class
