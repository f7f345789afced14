' Exposes the Telerik RadTimePicker under this namespace unchanged.
Imports Telerik.Web.UI

Namespace UI
Public Class TimePicker
    Inherits Telerik.Web.UI.RadTimePicker

End Class
End Namespace
