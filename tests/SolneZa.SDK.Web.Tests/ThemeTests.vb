Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports Xunit

Public Class ThemeTests

    ''' <summary>
    ''' A request to ~/default.aspx of a site folder, its virtual paths mapped onto that folder.
    ''' </summary>
    Private NotInheritable Class SiteRequest
        Inherits SimpleWorkerRequest

        Private ReadOnly _site As String

        Public Sub New(ByVal site As String)
            MyBase.New("/", site, "default.aspx", String.Empty, TextWriter.Null)
            _site = site
        End Sub

        Public Overrides Function MapPath(ByVal virtualPath As String) As String
            Return Path.Combine(_site, virtualPath.TrimStart("/"c))
        End Function
    End Class

    ''' <summary>
    ''' A new site folder with an empty Default system theme, its application path set to it.
    ''' </summary>
    Private Shared Function CreateSite() As String
        Dim site As String = Path.Combine(Path.GetTempPath(), "sdkweb-theme-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(site, "themes", "system", "Default"))
        Call New SolneZa.SDK.Database.XmlField().SaveToFile(Path.Combine(site, "themes", "system", "Default", "Theme.config"))
        SolneZa.SDK.Utility.AppSettings = New Collections.Specialized.NameValueCollection()
        AppDomain.CurrentDomain.SetData(".appPath", site & Path.DirectorySeparatorChar)
        AppDomain.CurrentDomain.SetData(".appVPath", "/")
        Return site
    End Function

    ''' <summary>
    ''' Begins a page request to the site.
    ''' </summary>
    Private Shared Sub BeginRequest(ByVal site As String)
        HttpContext.Current = New HttpContext(New SiteRequest(site)) With {.Handler = New System.Web.UI.Page()}
        ' Mono's CurrentHandler is the top of the handler stack the runtime pushes while it runs a page.
        GetType(HttpContext).GetMethod("PushHandler", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(HttpContext.Current, {HttpContext.Current.Handler})
    End Sub

    ''' <summary>
    ''' With no theme chosen and only a theme in the legacy Custom folder, that theme is selected
    ''' and read from its own folder.
    ''' </summary>
    <Fact>
    Public Sub LegacyCustomThemeIsReadFromTheCustomFolder()
        Dim site As String = CreateSite()
        Dim themeId As String = Guid.NewGuid().ToString()
        Dim legacyFolder As String = Path.Combine(site, "themes", "Custom", themeId)
        Directory.CreateDirectory(legacyFolder)
        Try
            Dim legacyTheme As New SolneZa.SDK.Database.XmlField()
            legacyTheme("ThemeTitle") = "Legacy Panel"
            legacyTheme.SaveToFile(Path.Combine(legacyFolder, "Theme.config"))
            File.WriteAllText(Path.Combine(legacyFolder, "Custom.css"), String.Empty)
            BeginRequest(site)

            Assert.Equal("Legacy Panel", SolneZa.SDK.Web.Theme.GetCustomTitle())
            Assert.Equal($"/themes/Custom/{themeId}/Custom.css", SolneZa.SDK.Web.Theme.GetThemeFileUrl("Custom.css"))
        Finally
            HttpContext.Current = Nothing
            Directory.Delete(site, True)
        End Try
    End Sub

    ''' <summary>
    ''' A file or download handler URL resolves to the named file in the selected system theme.
    ''' </summary>
    <Fact>
    Public Sub HandlerFileUrlResolvesToTheThemeFile()
        Dim site As String = CreateSite()
        Try
            BeginRequest(site)

            Assert.Equal("/themes/system/Default/Images/logo.png", SolneZa.SDK.Web.Theme.GetThemeFileUrl("filehandler.ashx?file=Images/logo.png"))
            Assert.Equal("/themes/system/Default/Images/logo.png", SolneZa.SDK.Web.Theme.GetThemeFileUrl("downloadhandler.ashx?file=Images/logo.png"))
        Finally
            HttpContext.Current = Nothing
            Directory.Delete(site, True)
        End Try
    End Sub

    ''' <summary>
    ''' The custom header file is written once and shared, yet each signed-in user sees the id of
    ''' their own role in place of {ROLEID}.
    ''' </summary>
    <Fact>
    Public Sub CustomHeaderShowsEachUsersOwnRole()
        Dim site As String = CreateSite()
        Dim themeFolder As String = Path.Combine(site, "themes", "7", Guid.NewGuid().ToString())
        Directory.CreateDirectory(themeFolder)
        Try
            Dim customTheme As New SolneZa.SDK.Database.XmlField()
            customTheme("ThemeHtmlHeader") = "role {ROLEID}"
            customTheme.SaveToFile(Path.Combine(themeFolder, "Theme.config"))
            Dim headerFor = Function(roleId As Integer) As String
                                HttpContext.Current = Nothing
                                Dim user As New SolneZa.SDK.Objects.User() With {.UserId = 5, .RoleId = roleId}
                                BeginRequest(site)
                                HttpContext.Current.User = New System.Security.Principal.GenericPrincipal(New System.Security.Principal.GenericIdentity("5"), {})
                                SessionState.SessionStateUtility.AddHttpSessionStateToContext(HttpContext.Current, New SessionState.HttpSessionStateContainer("s", New SessionState.SessionStateItemCollection(), New HttpStaticObjectsCollection(), 20, True, HttpCookieMode.UseCookies, SessionState.SessionStateMode.InProc, False))
                                SolneZa.SDK.Utility.PageLoadVariables("CurrentUser") = user
                                Return SolneZa.SDK.Web.Theme.GetCustomHtmlHeader()
                            End Function

            Assert.Equal("role 3", headerFor(3))
            Assert.Equal("role 4", headerFor(4))
        Finally
            HttpContext.Current = Nothing
            Directory.Delete(site, True)
        End Try
    End Sub

End Class
