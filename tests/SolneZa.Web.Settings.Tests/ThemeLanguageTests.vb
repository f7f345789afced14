Imports System.Web.UI
Imports SolneZa.SDK.Objects

''' <summary>
''' A custom theme edited and applied; a language added and a page title translated, as the
''' control panel's pages do it (site folder and database of the tests).
''' </summary>
Public Class ThemeLanguageTests

    Private Class ThemeDetailsControl
        Inherits Global.Web.Base.ThemeDetails

        Public Sub Open()
            InitializeAsUserControl(HttpContextPage())
            CreateControls(Me, GetType(Global.Web.Base.ThemeDetails))
            OnLoad(EventArgs.Empty)
        End Sub

        Public Sub Save(name As String, title As String)
            TextBoxName.Text = name
            TextBoxPageTitle.Text = title
            TabToolBar1.ToolBar.RaisePostBackEvent("0")
        End Sub

        Public Sub Apply()
            LinkButtonApplyAspx_Click(LinkButtonApplyAspx, EventArgs.Empty)
        End Sub
    End Class

    Private Class LanguageDetailsControl
        Inherits ASP.interface_base_usercontrols_languagedetails_ascx

        Public Sub AddLanguage(culture As String)
            InitializeAsUserControl(HttpContextPage())
            OnLoad(EventArgs.Empty)
            DropDownListLanguages.SelectedValue = culture
            DropDownListLanguages_SelectedIndexChanged(DropDownListLanguages, EventArgs.Empty)
            TabToolBar1.ToolBar.RaisePostBackEvent("0")
        End Sub
    End Class

    Private Class TranslatePagesControl
        Inherits Global.Web.Base.TranslatePages1

        Public Sub Translate(page As String, title As String)
            InitializeAsUserControl(HttpContextPage())
            CreateControls(Me, GetType(Global.Web.Base.TranslatePages1))
            OnLoad(EventArgs.Empty)
            TreeViewPages.RaisePostBackEvent(page)
            TextBoxTranslatedTitle.Text = title
            TabToolBar1.ToolBar.RaisePostBackEvent("0")
        End Sub
    End Class

    Private Shared Function HttpContextPage() As System.Web.UI.Page
        Return CType(System.Web.HttpContext.Current.Handler, System.Web.UI.Page)
    End Function

    <Fact>
    Public Sub Theme_EditedAndApplied()
        Dim themeId = Guid.NewGuid().ToString()
        Try
            Directory.CreateDirectory(Path.Combine(SiteRoot, "themes", "system", "Default"))
            Dim systemTheme As New SolneZa.SDK.Database.XmlField()
            systemTheme.SaveToFile(Path.Combine(SiteRoot, "themes", "system", "Default", "Theme.config"))

            UsePage(query:="themeowner=1&themeid=" & themeId)
            Dim details As New ThemeDetailsControl()
            details.Open()
            details.Save("Blue", "Blue Panel")
            details.Apply()
            Dim selected = System.Web.HttpContext.Current.Response.Cookies(".tcsi").Value
            Assert.Equal("1:" & themeId, selected)

            ' The next request carries the selection; the panel's title is the theme's.
            UsePage(cookie:=".tcsi=" & selected)
            Assert.Equal("Blue Panel", SolneZa.SDK.Web.Theme.GetCustomTitle())
        Finally
            EndRequest()
            Directory.Delete(Path.Combine(SiteRoot, "themes"), True)
        End Try
    End Sub

    <MariaDbFact>
    Public Sub Language_AddedAndPageTitleTranslated()
        UseApplicationDatabase("solneza_web_settings_tests")
        Try
            UsePage()
            Dim details As New LanguageDetailsControl()
            details.AddLanguage("de-DE")
            Assert.Equal("Deutsch (Deutschland)", New SolneZa.SDK.Objects.Language("de-DE").Name)

            UsePage(query:="langid=de-DE")
            Dim translate As New TranslatePagesControl()
            translate.Translate("Core|16", "E-Mail-Server")

            Dim title = CType(SolneZa.SDK.Objects.LanguagePage.GetSiteMap("de-DE").FindByKey("de-DE", "Core", 16), SolneZa.SDK.Objects.LanguagePage)
            Assert.Equal("E-Mail-Server", title.Title)
        Finally
            EndRequest()
        End Try
    End Sub

End Class
