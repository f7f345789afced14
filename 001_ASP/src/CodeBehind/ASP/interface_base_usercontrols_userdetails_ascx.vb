Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/UserDetails.ascx (absent from the source; no markup): the control with its
    ''' virtual path, so that pages can create it and the precompiled site can map the path.
    ''' </summary>
    Public Class interface_base_usercontrols_userdetails_ascx
        Inherits Global.SolneZa.SDK.Web.UI.UserControl

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/UserDetails.ascx"
        End Sub

        Public Property DisplayToolBar As Boolean
        Public Property NewUserMode As Boolean

    End Class
End Namespace
