Namespace Web.Configuration

    ''' <summary>
    ''' Code-behind of ~/Interface/Configuration/RestartMonitor.aspx (ASP.interface_configuration_restartmonitor_aspx): asks this server's monitor to restart (the configuration utility's last step).
    ''' </summary>
    Public Class RestartMonitor
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents LabelMessage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents Image2 As SolneZa.SDK.Web.UI.Image

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Try
                SolneZa.SDK.MonitorConfiguration.ThisServer.ServerUtilitiesService.RestartMonitor()
            Catch ex As Exception
                LabelMessage.Text = HttpUtility.HtmlEncode(ex.Message)
            End Try
        End Sub

    End Class
End Namespace
