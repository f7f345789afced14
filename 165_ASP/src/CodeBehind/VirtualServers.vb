Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/VirtualServers.ascx (ASP.interface_base_usercontrols_virtualservers_ascx): the virtual servers
    ''' (grid); [ New ] adds one on the real server chosen and opens it.
    ''' </summary>
    Public Class VirtualServers
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents GridVirtualServers As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label
        Protected WithEvents Servers As ASP.interface_base_usercontrols_objectselection_servers_ascx
        Protected WithEvents LinkButtonNew As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents PanelNewVirtualServer As SolneZa.SDK.Web.UI.Panel

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            GridVirtualServers.Grid.DataSource = SolneZa.SDK.Objects.Server.GetVirtualServers()
        End Sub

        Private Sub LinkButtonNew_Click(sender As Object, e As EventArgs) Handles LinkButtonNew.Click
            Dim selected As String = Servers.DropDownList.SelectedValue
            If Not IsNumeric(selected) Then Return
            Dim svr As Server = CreateVirtualServer(CInt(selected))
            Response.Redirect(Request.Url.AbsolutePath & "?serverId=" & svr.ServerId)
        End Sub

        ''' <summary>
        ''' Adds a virtual server on the real server <paramref name="realServerId"/>, enabled, with
        ''' the real server's operating system, address and datacenter.
        ''' </summary>
        Protected Function CreateVirtualServer(realServerId As Integer) As Server
            Dim realServer As New Server(realServerId)
            Dim svr As New Server()
            svr.RealServerId = realServerId
            svr.Name = realServer.Name & " - Virtual"
            svr.Enabled = True
            svr.OperatingSystem = realServer.OperatingSystem
            svr.PrimaryIp = realServer.PrimaryIp
            ' The row mirrors its real server's datacenter (Server.PostSave keeps it so).
            svr.DatacenterId = realServer.DatacenterId
            svr.GenerateKey()
            svr.Save()
            Return svr
        End Function

    End Class
End Namespace
