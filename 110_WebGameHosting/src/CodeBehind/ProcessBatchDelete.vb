''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ProcessBatchDelete.ascx (ASP.interface_gamehosting_usercontrols_processbatchdelete_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ProcessBatchDelete
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelGame As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListGame As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelServices As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxServices As SolneZa.SDK.Web.UI.ListBox

End Class
