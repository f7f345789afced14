''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/EditPredefCmdLine.ascx (ASP.interface_gamehosting_usercontrols_editpredefcmdline_ascx): the controls its compiled class assigns.
''' </summary>
Public Class EditPredefCmdLine
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCmdLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCmdLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

End Class
