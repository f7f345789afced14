Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/TaskScheduler/UserControls/TaskStatusPopup.ascx (absent from the source; no markup): the control with its
    ''' virtual path, so that pages can create it and the precompiled site can map the path.
    ''' </summary>
    Public Class interface_taskscheduler_usercontrols_taskstatuspopup_ascx
        Inherits Global.Web.TaskScheduler.TaskStatusPopup1

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/TaskScheduler/UserControls/TaskStatusPopup.ascx"
        End Sub

    End Class
End Namespace
