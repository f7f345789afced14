Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/ObjectSelection/Roles.ascx (absent from the source; no markup): the control with its
    ''' virtual path, so that pages can create it and the precompiled site can map the path.
    ''' </summary>
    Public Class interface_base_usercontrols_objectselection_roles_ascx
        Inherits Global.SolneZa.SDK.Web.UI.UserControl

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ObjectSelection/Roles.ascx"
        End Sub

        Public Property AutoCompleteSeparator As String
        Public Property AutoDataBind As Boolean
        Public Property ToolTip As String

    End Class
End Namespace
