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

        ''' <summary>The form names the browser posts the stylesheet and background boxes under.</summary>
        Public Function UploadNames() As String()
            Return {FileUploadCustomCss.UniqueID, FileUploadCustomMvcBackground.UniqueID}
        End Function

        Public ReadOnly Property DeleteCustomCss As System.Web.UI.WebControls.CheckBox
            Get
                Return CheckBoxDeleteCustomCss
            End Get
        End Property

        Public ReadOnly Property DeleteCustomBackground As System.Web.UI.WebControls.CheckBox
            Get
                Return CheckBoxDeleteCustomBackground
            End Get
        End Property
    End Class

    ''' <summary>The form post of a page's upload boxes (multipart), as a browser sends it.</summary>
    Private Class UploadRequest
        Inherits System.Web.Hosting.SimpleWorkerRequest

        Private Const Boundary As String = "solneza-upload"
        Private ReadOnly _body As Byte()

        Public Sub New(query As String, files As IDictionary(Of String, String))
            MyBase.New("/", SiteRoot, "x.aspx", query, TextWriter.Null)
            Dim body As New System.Text.StringBuilder()
            For Each file In files
                body.Append($"--{Boundary}{vbCrLf}Content-Disposition: form-data; name=""{file.Key}""; filename=""upload""{vbCrLf}Content-Type: application/octet-stream{vbCrLf}{vbCrLf}{file.Value}{vbCrLf}")
            Next
            body.Append($"--{Boundary}--{vbCrLf}")
            _body = System.Text.Encoding.UTF8.GetBytes(body.ToString())
        End Sub

        Public Overrides Function GetHttpVerbName() As String
            Return "POST"
        End Function

        Public Overrides Function GetKnownRequestHeader(index As Integer) As String
            If index = HeaderContentType Then Return "multipart/form-data; boundary=" & Boundary
            If index = HeaderContentLength Then Return CStr(_body.Length)
            Return MyBase.GetKnownRequestHeader(index)
        End Function

        Public Overrides Function GetPreloadedEntityBody() As Byte()
            Return _body
        End Function

        Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
            Return True
        End Function

        Public Overrides Function MapPath(virtualPath As String) As String
            Return Path.Combine(SiteRoot, virtualPath.TrimStart("/"c))
        End Function
    End Class

    ''' <summary>Makes the upload post the request of <paramref name="page"/>, a postback as the runtime marks it.</summary>
    Private Shared Sub PostUploads(page As System.Web.UI.Page, query As String, files As IDictionary(Of String, String))
        Const Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        System.Web.HttpContext.Current = New System.Web.HttpContext(New UploadRequest(query, files)) With {.Handler = page}
        GetType(System.Web.UI.Page).GetMethod("SetContext", Flags).Invoke(page, {System.Web.HttpContext.Current})
        GetType(System.Web.UI.Page).GetField("isPostBack", Flags).SetValue(page, True)
    End Sub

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

    <Fact>
    Public Sub Theme_CustomStylesheetAndBackgroundComeBackAsSaved()
        Dim themeId = Guid.NewGuid().ToString()
        Dim query = "themeowner=1&themeid=" & themeId
        Try
            Directory.CreateDirectory(Path.Combine(SiteRoot, "themes", "system", "Default"))
            Dim systemTheme As New SolneZa.SDK.Database.XmlField()
            systemTheme.SaveToFile(Path.Combine(SiteRoot, "themes", "system", "Default", "Theme.config"))

            Dim page = UsePage(query:=query)
            Dim details As New ThemeDetailsControl()
            details.Open()
            Assert.False(details.DeleteCustomCss.Visible)
            Dim names = details.UploadNames()
            PostUploads(page, query, New Dictionary(Of String, String) From {{names(0), "body { color: navy; }"}, {names(1), "JPEG"}})
            details.Save("Navy", "Navy Panel")
            details.Apply()
            Dim selected = System.Web.HttpContext.Current.Response.Cookies(".tcsi").Value

            ' Opened again, the theme shows its stylesheet and background; the SDK serves the theme's stylesheet.
            UsePage(query:=query, cookie:=".tcsi=" & selected)
            Dim again As New ThemeDetailsControl()
            again.Open()
            Assert.True(again.DeleteCustomCss.Visible)
            Assert.True(again.DeleteCustomBackground.Visible)
            Assert.Equal($"/themes/1/{themeId}/Custom.css", SolneZa.SDK.Web.Theme.GetThemeFileUrl("Custom.css"))
            Assert.Equal("body { color: navy; }", File.ReadAllText(Path.Combine(SiteRoot, "themes", "1", themeId, "Custom.css")))

            ' Its delete box removes the stylesheet and keeps the background.
            again.DeleteCustomCss.Checked = True
            again.Save("Navy", "Navy Panel")
            Assert.False(File.Exists(Path.Combine(SiteRoot, "themes", "1", themeId, "Custom.css")))
            Assert.True(File.Exists(Path.Combine(SiteRoot, "themes", "1", themeId, "Background.jpg")))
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
