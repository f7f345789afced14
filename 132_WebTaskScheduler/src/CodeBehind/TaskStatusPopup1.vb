''' <summary>
''' Code-behind of ~/Interface/TaskScheduler/UserControls/TaskStatusPopup.ascx: the user control
''' its designer part declares the controls of. TaskStatusPopup.aspx holds one.
''' </summary>
Partial Public Class TaskStatusPopup1
    Inherits SolneZa.SDK.Web.UI.UserControl

End Class
