Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/ObjectSelection/ServiceAffinity.ascx (absent from the source; no markup): the control with its
    ''' virtual path, so that pages can create it and the precompiled site can map the path.
    ''' </summary>
    Public Class interface_base_usercontrols_objectselection_serviceaffinity_ascx
        Inherits Global.Web.Base.ServiceAffinity

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ObjectSelection/ServiceAffinity.ascx"
        End Sub

    End Class
End Namespace
