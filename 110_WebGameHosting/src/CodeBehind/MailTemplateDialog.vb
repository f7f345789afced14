''' <summary>
''' Code-behind of ~/Interface/GameHosting/MailTemplateDialog.aspx (ASP.interface_gamehosting_mailtemplatedialog_aspx): the controls its compiled class assigns.
''' </summary>
Public Class MailTemplateDialog
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents HiddenFieldTemplate As SolneZa.SDK.Web.UI.HiddenField
    Protected WithEvents MailTemplate1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

End Class
