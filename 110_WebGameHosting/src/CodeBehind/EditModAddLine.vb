''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/EditModAddLine.ascx (ASP.interface_gamehosting_usercontrols_editmodaddline_ascx): the controls its compiled class assigns.
''' </summary>
Public Class EditModAddLine
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelOperatingSystem As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownOperatingSystem As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelEvent As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListEvent As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelFile As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFile As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelPosition As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListPosition As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelFindLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFindLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxRegEx As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelAddLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxAddLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxSkipIfExists As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxError As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

End Class
