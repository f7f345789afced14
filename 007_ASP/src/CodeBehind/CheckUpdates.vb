Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/CheckUpdates.aspx (ASP.interface_base_checkupdates_aspx): the
    ''' versions the monitor and the web site run, the user the site runs as, the last update, and the
    ''' updates the master server's monitor offers.
    ''' </summary>
    Public Class CheckUpdates
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents TabVersionInfo As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripCheckUpdates As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents LabelMonitorVersion As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelMonitorVersionDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelWebVersion As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelWebVersionDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelWebUser As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelWebUserDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLastUpdated As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLastUpdatedDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PanelCurrentVersions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents GridAvailableUpdates As Web.Base.Grid
        Protected WithEvents PanelCheckUpdates As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PageViewVersionInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageUpdate As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            TabVersionInfo.Visible = True
            If IsPostBack Then Return
            LabelWebVersionDisplay.Text = GetType(SolneZa.SDK.Session).Assembly.GetName().Version.ToString()
            LabelWebUserDisplay.Text = HttpUtility.HtmlEncode(Environment.UserName)
            Try
                Dim master As SolneZa.SDK.Objects.Server = SolneZa.SDK.Objects.Server.GetServerFromCache(SolneZa.SDK.MonitorConfiguration.MasterServerId)
                LabelMonitorVersionDisplay.Text = HttpUtility.HtmlEncode(master.MonitorVersion)
                LabelLastUpdatedDisplay.Text = master.ServerUtilitiesService.GetLicenseInfo().LastUpdate.ToString()
                Dim updates As DataTable = master.ServerUtilitiesService.GetAvailableUpdates()
                GridAvailableUpdates.Visible = updates IsNot Nothing AndAlso updates.Rows.Count > 0
                GridAvailableUpdates.Grid.DataSource = updates
                GridAvailableUpdates.Grid.DataBind()
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

    End Class
End Namespace
