Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/GameHosting/UserControls/ProcessBatchCreate.ascx (absent from the source; no markup): the control with its
    ''' virtual path, so that pages can create it and the precompiled site can map the path.
    ''' </summary>
    Public Class interface_gamehosting_usercontrols_processbatchcreate_ascx
        Inherits Global.SolneZa.SDK.Web.UI.UserControl

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ProcessBatchCreate.ascx"
        End Sub

    End Class
End Namespace
