''' <summary>
''' Code-behind of ~/Interface/TaskScheduler/TaskStatusPopup.aspx (ASP.interface_taskscheduler_taskstatuspopup_aspx): the controls its compiled class assigns.
''' </summary>
Public Class TaskStatusPopup
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents TaskStatusPopup1 As Web.TaskScheduler.TaskStatusPopup1

End Class
