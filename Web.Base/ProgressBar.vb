''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/Progress/ProgressBar.ascx (no markup in the source;
''' TaskStatusPopup shows a step's progress in it).
''' </summary>
Public Class ProgressBar
    Inherits SolneZa.SDK.Web.UI.UserControl

End Class
