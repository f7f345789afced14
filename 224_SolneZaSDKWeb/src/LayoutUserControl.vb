''' <summary>
''' Base of code-behind user controls that only lay out their markup (e.g. GameModDetails); it
''' gives them the SDK user control's language and view-state handling.
''' </summary>
Public Class LayoutUserControl
    Inherits UI.UserControl

End Class
