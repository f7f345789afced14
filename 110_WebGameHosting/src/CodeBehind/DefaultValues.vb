''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameServerSettings/DefaultValues.ascx (ASP.interface_gamehosting_usercontrols_gameserversettings_defaultvalues_ascx): the controls its compiled class assigns.
''' </summary>
Public Class DefaultValues
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelHostName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxHostName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelWelcomeMessage As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWelcomeMessage As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRWelcomeMessage As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelRConPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRconPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRRConPassword As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelPrivatePassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxPrivatePassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRPrivatePassword As System.Web.UI.HtmlControls.HtmlTableRow

End Class
