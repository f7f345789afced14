''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceCmdLineParametersCustom.ascx (ASP.interface_gamehosting_usercontrols_servicecmdlineparameterscustom_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceCmdLineParametersCustom
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents FormViewer1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelMessageTarget As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ButtonPreview As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

End Class
