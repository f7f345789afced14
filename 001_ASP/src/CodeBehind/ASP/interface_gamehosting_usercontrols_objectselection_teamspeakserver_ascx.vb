Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/GameHosting/UserControls/ObjectSelection/TeamSpeakServer.ascx (absent from the source; no markup): the control with its
    ''' virtual path, so that pages can create it and the precompiled site can map the path.
    ''' </summary>
    Public Class interface_gamehosting_usercontrols_objectselection_teamspeakserver_ascx
        Inherits Global.Web.GameHosting.TeamSpeakServer

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ObjectSelection/TeamSpeakServer.ascx"
        End Sub

    End Class
End Namespace
