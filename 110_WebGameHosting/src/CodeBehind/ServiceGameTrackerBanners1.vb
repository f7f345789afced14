''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceGameTrackerBanners.ascx (ASP.interface_gamehosting_usercontrols_servicegametrackerbanners_ascx): the controls its compiled class assigns, and the
''' banner codes (HTML and forum) that the selected service's game gives in its GameTracker settings.
''' </summary>
Public Class ServiceGameTrackerBanners1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabBanners As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripBanners As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelStatus As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelStatusDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderSubmit As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelLink As SolneZa.SDK.Web.UI.Label
    Protected WithEvents HyperlinkGameTracker As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents Literal560x95Banner As System.Web.UI.WebControls.Literal
    Protected WithEvents Tab560x95BannerHtmlCode As Telerik.Web.UI.RadTab
    Protected WithEvents Tab560x95BannerForumCode As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStrip560x95BannerCode As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TextBox560x95BannerHtmlCode As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageView560x95BannerHtmlCode As Telerik.Web.UI.RadPageView
    Protected WithEvents TextBox560x95BannerForumCode As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageView560x95BannerForumCode As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPage560x95BannerCode As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PlaceHolder560x95BannerInformation As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents Literal350x20Banner As System.Web.UI.WebControls.Literal
    Protected WithEvents Tab350x20BannerHtmlCode As Telerik.Web.UI.RadTab
    Protected WithEvents Tab350x20BannerForumCode As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStrip350x20BannerCode As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TextBox350x20BannerHtmlCode As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageView350x20BannerHtmlCode As Telerik.Web.UI.RadPageView
    Protected WithEvents TextBox350x20BannerForumCode As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageView350x20BannerForumCode As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPage350x20BannerCode As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PlaceHolder350x20BannerInformation As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents Literal160Banner As System.Web.UI.WebControls.Literal
    Protected WithEvents Tab160BannerHtmlCode As Telerik.Web.UI.RadTab
    Protected WithEvents Tab160BannerForumCode As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStrip160BannerCode As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TextBox160BannerHtmlCode As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageView160BannerHtmlCode As Telerik.Web.UI.RadPageView
    Protected WithEvents TextBox160BannerForumCode As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageView160BannerForumCode As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPage160BannerCode As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PlaceHolder160BannerInformation As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LiteralHtmlBanner As System.Web.UI.WebControls.Literal
    Protected WithEvents TabHtmlBannerHtmlCode As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripHtmlBannerCode As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TextBoxHtmlBannerHtmlCode As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageViewHtmlBannerHtmlCode As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageHtmlBannerCode As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PlaceHolderHtmlBannerInformation As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PageViewBanners As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageBanners As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim service As SolneZa.GameHosting.SDK.Objects.Service = ServiceTasks.SelectedService()
        If service Is Nothing Then
            PanelContainer.Visible = False
            Return
        End If
        If IsPostBack Then Return
        Dim config As SolneZa.GameHosting.SDK.Objects.GameTrackerConfig = service.Game.GameTrackerDotCom
        TextBox560x95BannerHtmlCode.Text = config.Custom560x90Html
        TextBox560x95BannerForumCode.Text = config.Custom560x90Forum
        TextBox350x20BannerHtmlCode.Text = config.Custom350x20Html
        TextBox350x20BannerForumCode.Text = config.Custom350x20Forum
        TextBox160BannerHtmlCode.Text = config.Custom160Html
        TextBox160BannerForumCode.Text = config.Custom160Forum
        TextBoxHtmlBannerHtmlCode.Text = config.CustomHtmlHtml
    End Sub

End Class
