' Works out which theme applies to the current web request and reads its settings. A selection is
' a string: "owner:guid" names a custom theme folder under ~/themes, and a bare name names a
' folder under ~/themes/system. The selection comes from the per-request "_theme" variable when it
' was set from a hostname. Otherwise it comes from the query string, the ".tcsi" cookie or a scan
' of the themes folder, and SetSelectedTheme stores each choice. GetSelectedCustomThemeInfo and
' GetSelectedSystemThemeInfo parse the selection and cache the result in
' Utility.PageLoadVariables; SetSelectedTheme clears that cache. Most other members read one
' setting, trying the custom theme's configuration, then the system theme's, then a fixed default.
Imports System.IO
Imports System.Web
Imports System.Text
Imports SolneZa.SDK.Database

''' <summary>
''' All members are Shared and keep their per-request state in Utility.PageLoadVariables, so nothing
''' is held on an instance.
''' </summary>
Public Class Theme
  ''' <summary>
  ''' One lock shared by all requests. GetCustomHtmlGeneric takes it before writing a missing header
  ''' or footer file, so only one request builds a file at a time.
  ''' </summary>
  Private Shared ThreadLock As New Object

  ''' <summary>
  ''' Returns False whenever either assembly is in bin, and True when bin/NetCore is absent.
  ''' Otherwise the cookie decides: "+default" gives True, and an "owner:guid" with an existing
  ''' Theme.config gives True only if its ThemeName is Default (a missing key counts as Default).
  ''' For example, a config with ThemeName "Dark" gives False.
  ''' </summary>
  Public Shared Function SelectedThemeIsMVC() As Boolean
    If System.IO.File.Exists(HttpContext.Current.Server.MapPath("~/bin/SolneZa.SDK.Web.dll")) Or System.IO.File.Exists(HttpContext.Current.Server.MapPath("~/bin/SolneZa.Interfaces.dll")) Then
      Return False
    End If

    If Not System.IO.Directory.Exists(HttpContext.Current.Server.MapPath("~/bin/NetCore")) Then
      Return True
    End If

    ' The cookie is read directly here. The full resolution, which also weighs the hostname and
    ' query string, only runs through the fallback at the end.
    Dim value As String = Utility.GetCookieValue(".tcsi")
    If Not String.IsNullOrEmpty(value) Then
      If value = "+default" Then Return True

      Dim values() As String = value.Split(":"c)
      ' Each part is checked with IsThemeFolderName before it goes into the path, so each names
      ' exactly one folder level.
      If values.Length = 2 AndAlso IsThemeFolderName(values(0)) AndAlso IsThemeFolderName(values(1)) Then
        Dim themeFilePath As String = HttpContext.Current.Server.MapPath($"~/themes/{values(0)}/{values(1)}/Theme.config")
        If System.IO.File.Exists(themeFilePath) Then
          Dim configuration As New XmlField
          configuration.LoadFromFile(themeFilePath)
          Return configuration.GetValue("ThemeName", "Default").ToString().Equals("Default", StringComparison.InvariantCultureIgnoreCase)
        End If
      End If
    End If

    ' Reached for an empty cookie, a cookie that isn't two valid parts, or a custom theme whose
    ' Theme.config is missing.
    Return GetSelectedSystemThemeInfo.Name.Equals("Default", StringComparison.InvariantCultureIgnoreCase)

  End Function

  ''' <summary>
  ''' True only for a non-empty name that is not "." or ".." and has none of the characters
  ''' Path.GetInvalidFileNameChars lists, which include the path separators. For example "12"
  ''' passes, while ".." and "a/b" fail.
  ''' </summary>
  Private Shared Function IsThemeFolderName(ByVal name As String) As Boolean
    Return Not String.IsNullOrEmpty(name) AndAlso name.IndexOfAny(Path.GetInvalidFileNameChars()) = -1 AndAlso name <> "." AndAlso name <> ".."
  End Function

  ''' <summary>
  ''' With a hostname selection, the stored "_theme" is returned without checks. Otherwise the order
  ''' is: query string on a first (non-postback) load, then cookie, then a folder scan, then
  ''' "Default". The result is validated against disk, and any fallback is saved back through
  ''' SetSelectedTheme.
  ''' </summary>
  Private Shared Function GetSelectedThemeOrDefault() As String
    Dim themeName As String
    If IsThemeFromHostname() Then
      themeName = CStr(Utility.PageLoadVariables("_theme"))
    Else
      themeName = Nothing
      If Utility.Page IsNot Nothing AndAlso Not Utility.Page.IsPostBack Then
        If Not String.IsNullOrEmpty(HttpContext.Current.Request.QueryString("_theme")) Then
          themeName = HttpContext.Current.Request.QueryString("_theme")
          ' A "_theme" query value is saved to the cookie, so it sticks on later requests.
          SetSelectedTheme(themeName)
        End If

        ' Checked after "_theme", so ForceTheme wins when both are given. It applies to this
        ' request only and is never saved.
        If Not String.IsNullOrEmpty(HttpContext.Current.Request.QueryString("ForceTheme")) Then
          themeName = HttpContext.Current.Request.QueryString("ForceTheme")
        End If
      End If
      If String.IsNullOrEmpty(themeName) Then
        themeName = Utility.GetCookieValue(".tcsi")
      End If
      If String.IsNullOrEmpty(themeName) Then
        Dim themesDirectory As New DirectoryInfo(HttpContext.Current.Server.MapPath("~/themes"))
        If themesDirectory.Exists Then
          ' The first Theme.config whose grandparent folder name is numeric is taken. System
          ' themes sit under "system" and are skipped. Which numeric owner wins depends on the
          ' order GetFiles returns.
          Dim files As FileInfo() = themesDirectory.GetFiles("Theme.config", SearchOption.AllDirectories)
          Dim i As Integer = 0
          While i < files.Length
            Dim themeFile As FileInfo = files(i)
            Dim ownerId As String = themeFile.Directory.Parent.Name
            Dim folderName As String = themeFile.Directory.Name
            If IsNumeric(ownerId) Then
              ' Requires the folder name to parse as a GUID. Any other name throws
              ' FormatException, which ends the scan with an error rather than moving on.
              Dim folderGuid As New Guid(folderName)
              themeName = String.Format("{0}:{1}", ownerId, folderName)
              Exit While
            End If
            i += 1
          End While
        End If
        If String.IsNullOrEmpty(themeName) Then
          ' Combine works even when ~/themes is missing. In that case this folder doesn't exist
          ' either, and the code falls through to "Default".
          Dim legacyCustomThemeDirectory As New DirectoryInfo(Path.Combine(themesDirectory.FullName, "Custom"))
          If legacyCustomThemeDirectory.Exists Then
            For Each configurationFile As FileInfo In legacyCustomThemeDirectory.GetFiles("Theme.config", SearchOption.AllDirectories)
              Dim folderName As String = configurationFile.Directory.Name
              Dim folderGuid As New Guid(folderName)
              ' Legacy custom themes take the literal owner part "Custom".
              themeName = $"Custom:{folderName}"
              Exit For
            Next
          End If
        End If
        If String.IsNullOrEmpty(themeName) Then
          themeName = "Default"
        End If
        ' Saving the found theme lets later requests read it from the cookie instead of scanning
        ' again.
        SetSelectedTheme(themeName)
      End If
      ' Two parts mean a custom theme, and the second must parse as a GUID. Anything else is
      ' treated as a system theme name. For example, "a:b:c" has three parts, and its colons fail
      ' IsThemeFolderName, so it falls back to "Default".
      Dim themeInfo() As String = themeName.Split(":"c)
      If themeInfo.Length = 2 Then
        Dim themeGuid As New Guid(themeInfo(1))
        If Not IsThemeFolderName(themeInfo(0)) OrElse Not New FileInfo(HttpContext.Current.Server.MapPath($"~/themes/{themeInfo(0)}/{themeInfo(1)}/Theme.config")).Exists Then
          themeName = "Default"
          SetSelectedTheme(themeName)
        End If
      Else
        ' A bare name is kept only when ~/themes/system/<name> exists. For example, "Dark"
        ' survives only if that folder is present.
        If Not IsThemeFolderName(themeName) OrElse Not Directory.Exists(Path.Combine(HttpContext.Current.Server.MapPath("~/themes/system"), themeName)) Then
          themeName = "Default"
          SetSelectedTheme(themeName)
        End If
      End If
    End If
    Return themeName
  End Function

  ''' <summary>
  ''' Returns Nothing unless the selection is "owner:guid" with an existing Theme.config. The
  ''' separate "Loaded" flag lets that Nothing result be remembered as well as a found theme.
  ''' SetSelectedTheme clears both keys.
  ''' </summary>
  Public Shared Function GetSelectedCustomThemeInfo() As CustomThemeInfo
    Dim themeInfo As CustomThemeInfo = DirectCast(Utility.PageLoadVariables("selectedCustomThemeInfo"), CustomThemeInfo)
    If Not CBool(Utility.PageLoadVariables("selectedCustomThemeInfoLoaded")) Then
      Dim themeInfoValues() As String = GetSelectedThemeOrDefault().Split(":"c)
      If themeInfoValues.Length = 2 AndAlso IsThemeFolderName(themeInfoValues(0)) Then
        ' A second part that isn't a GUID throws FormatException before any path is built.
        Dim themeGuid As New Guid(themeInfoValues(1))
        Dim configurationFile As New FileInfo(HttpContext.Current.Server.MapPath($"~/themes/{themeInfoValues(0)}/{themeInfoValues(1)}/Theme.config"))
        If configurationFile.Exists Then
          themeInfo = New CustomThemeInfo
          ' A legacy theme's owner folder is "Custom", not a number, and leaves the owner at 0.
          If IsNumeric(configurationFile.Directory.Parent.Name) Then themeInfo.OwnerId = CInt(configurationFile.Directory.Parent.Name)
          themeInfo.Id = configurationFile.Directory.Name
          ' The hostname is the base name of the first *.HostName file in the folder; for example
          ' "foo.HostName" gives "foo". Without such a file it stays empty.
          For Each hostNameFile As FileInfo In configurationFile.Directory.GetFiles("*.HostName")
            themeInfo.Hostname = Path.GetFileNameWithoutExtension(hostNameFile.Name)
            Exit For
          Next
          themeInfo.IsDefault = configurationFile.Directory.GetFiles("Theme.config").Length = 1
          ' Built from the real parent folder name, so legacy themes map to
          ' ~/themes/Custom/<guid>/. The trailing slash lets callers append file names directly.
          themeInfo.VirtualPath = $"~/themes/{configurationFile.Directory.Parent.Name}/{themeInfo.Id}/"
          themeInfo.PhysicalPath = HttpContext.Current.Server.MapPath(themeInfo.VirtualPath)
          themeInfo.LastWriteTime = configurationFile.LastWriteTimeUtc
          themeInfo.Configuration.LoadFromFile(configurationFile.FullName)
          Utility.PageLoadVariables("selectedCustomThemeInfo") = themeInfo
        End If
        ' The flag is set at this point even when no config file exists.
        Utility.PageLoadVariables("selectedCustomThemeInfoLoaded") = True
      End If
    End If
    Return themeInfo
  End Function

  ''' <summary>
  ''' The cache key ending in "Loaded" holds the info object itself, and Nothing there means not yet
  ''' built. The name comes from the custom theme's ThemeName, or else from the resolved selection,
  ''' which is then a bare system theme name.
  ''' </summary>
  Public Shared Function GetSelectedSystemThemeInfo() As SystemThemeInfo
    Dim themeInfo As SystemThemeInfo = DirectCast(Utility.PageLoadVariables("selectedSystemThemeInfoLoaded"), SystemThemeInfo)
    If themeInfo Is Nothing Then
      themeInfo = New SystemThemeInfo
      Dim customThemeInfo As CustomThemeInfo = GetSelectedCustomThemeInfo()
      If customThemeInfo Is Nothing Then
        themeInfo.Name = GetSelectedThemeOrDefault()
      Else
        ' ThemeName from a custom config is used as given. It is not checked against the folders
        ' under ~/themes/system.
        themeInfo.Name = CStr(customThemeInfo.Configuration.GetValue("ThemeName", "Default"))
      End If
      If String.IsNullOrEmpty(themeInfo.Name) Then themeInfo.Name = "Default"
      themeInfo.VirtualPath = $"~/themes/system/{themeInfo.Name}/"
      Dim configurationFile As New FileInfo(HttpContext.Current.Server.MapPath($"~/themes/system/{themeInfo.Name}/Theme.config"))
      themeInfo.LastWriteTime = configurationFile.LastWriteTimeUtc
      themeInfo.Configuration.LoadFromFile(configurationFile.FullName)
      Utility.PageLoadVariables("selectedSystemThemeInfoLoaded") = themeInfo
    End If
    Return themeInfo
  End Function

  ''' <summary>
  ''' "My Game Server" is returned both when there is no custom theme and when its config lacks
  ''' ThemeTitle.
  ''' </summary>
  Public Shared Function GetCustomTitle() As String
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    If customTheme Is Nothing Then
      Return "My Game Server"
    Else
      Return CStr(customTheme.Configuration.GetValue("ThemeTitle", "My Game Server"))
    End If
  End Function

  Public Shared Function GetCustomLogOutUrl() As String
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    If customTheme Is Nothing Then
      Return String.Empty
    Else
      Return CStr(customTheme.Configuration.GetValue("ThemeLogoutUrl", String.Empty))
    End If
  End Function

  ''' <summary>
  ''' The custom logo is used only if the file exists. An empty ThemeLogoUrl points at the theme
  ''' folder itself, which FileInfo.Exists reports as False, so the system logo is used. "?v="
  ''' carries the file's write time as ToBinary, so replacing the file changes the URL and browsers
  ''' fetch it again.
  ''' </summary>
  Public Shared Function GetCustomLogoUrl() As String
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    If customTheme IsNot Nothing Then
      Dim logoVirtualPath As String = customTheme.VirtualPath & CStr(customTheme.Configuration.GetValue("ThemeLogoUrl", String.Empty))
      Dim logoFile As New FileInfo(HttpContext.Current.Server.MapPath(logoVirtualPath))
      If logoFile.Exists Then
        Return String.Format("{0}?v={1}", VirtualPathUtility.ToAbsolute(logoVirtualPath), logoFile.LastWriteTimeUtc.ToBinary)
      End If
    End If
    Dim systemTheme As SystemThemeInfo = GetSelectedSystemThemeInfo()
    ' The system fallback reads the key without a default and adds no version parameter.
    Return VirtualPathUtility.ToAbsolute(systemTheme.VirtualPath & CStr(systemTheme.Configuration("ThemeLogoUrl")))
  End Function

  ''' <summary>
  ''' Same custom-then-system lookup as GetCustomLogoUrl, but without a version parameter. The
  ''' custom key is "ThemeFaviconUrl" and the system key is "ThemeFavIconUrl".
  ''' </summary>
  Public Shared Function GetCustomFavIconUrl() As String
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    If customTheme IsNot Nothing Then
      Dim favVirtualPath As String = customTheme.VirtualPath & CStr(customTheme.Configuration.GetValue("ThemeFaviconUrl", String.Empty))
      If System.IO.File.Exists(HttpContext.Current.Server.MapPath(favVirtualPath)) Then
        Return VirtualPathUtility.ToAbsolute(favVirtualPath)
      End If
    End If
    Dim systemTheme As SystemThemeInfo = GetSelectedSystemThemeInfo()
    Return VirtualPathUtility.ToAbsolute(systemTheme.VirtualPath & CStr(systemTheme.Configuration("ThemeFavIconUrl")))
  End Function

  ''' <summary>
  ''' The caller must have a selected custom theme, since the path is built under that theme's
  ''' folder.
  ''' </summary>
  Private Shared Function GetThemeFilePhysicalPath(ByVal fileName As String) As String
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    Return HttpContext.Current.Server.MapPath(customTheme.VirtualPath & fileName)
  End Function

  Public Shared Function HasCustomHtmlHeader() As Boolean
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    If customTheme Is Nothing Then
      Return False
    Else
      ' This is the same configuration key that GetCustomHtmlGeneric later uses as the header
      ' template.
      Return CBool(customTheme.Configuration.GetValue("ThemeHtmlHeader", False))
    End If
  End Function

  Public Shared Function HasCustomHtmlFooter() As Boolean
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    If customTheme Is Nothing Then
      Return False
    Else
      Return CBool(customTheme.Configuration.GetValue("ThemeHtmlFooter", False))
    End If
  End Function

  Private Shared Function GetCustomHtmlGeneric(ByVal fileName As String, ByVal configName As String) As String
    Dim ownerId As Int32 = 0

    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()

    Dim htmlFile As New FileInfo(GetThemeFilePhysicalPath(fileName))
    If customTheme IsNot Nothing Then
      ownerId = customTheme.OwnerId
    End If

    If htmlFile.Exists = False Then
      SyncLock ThreadLock
        ' FileInfo caches Exists. Refresh re-reads it after the lock is taken, so a thread that
        ' waited sees a file another thread just wrote and doesn't rebuild it.
        htmlFile.Refresh()
        If htmlFile.Exists = False Then
          ' The template comes from the custom theme's config. The output is written to disk and
          ' reused. The %...% and {ROLEID} tokens stay in the file and are filled for each request
          ' by GetCustomHtml.
          Dim html As New StringBuilder(CStr(customTheme.Configuration.GetValue(configName, String.Empty)))
          Dim selectedSystemTheme As SystemThemeInfo = GetSelectedSystemThemeInfo()
          html.Replace("{THEMEBASEURL}", VirtualPathUtility.ToAbsolute(customTheme.VirtualPath))
          html.Replace("{SYSTEMBASEURL}", VirtualPathUtility.ToAbsolute(selectedSystemTheme.VirtualPath))
          Dim di As New DirectoryInfo(HttpContext.Current.Server.MapPath(selectedSystemTheme.VirtualPath))
          For Each fi As FileInfo In di.GetFiles("*.config")
            Dim xConfig As XmlField
            ' Theme.config is already loaded on the system theme info, so it is reused rather than
            ' read again.
            If fi.Name = "Theme.config" Then
              xConfig = selectedSystemTheme.Configuration
            Else
              xConfig = New XmlField()
              xConfig.LoadFromFile(fi.FullName)
            End If
            Dim selectedSystemThemeConfigFileName As String = System.IO.Path.GetFileNameWithoutExtension(fi.Name)
            For Each key As String In xConfig.Keys
              Dim selectedSystemThemeConfigKey As String = $"themes:system:={selectedSystemThemeConfigFileName}:{key}"
              html.Replace($"selectedTheme={selectedSystemThemeConfigKey}", CStr(customTheme.Configuration.GetValue(selectedSystemThemeConfigKey, xConfig(key))))
            Next

          Next
          Dim htmlStr As String = html.ToString
          ' CreateText creates or overwrites the file. The result is then returned from the built
          ' string rather than re-read from disk.
          Using sw As StreamWriter = htmlFile.CreateText
            sw.Write(htmlStr)
            sw.Close()
          End Using
          Return GetCustomHtml(ownerId, htmlStr)
        End If
      End SyncLock
    End If

    ' FileShare.ReadWrite lets this read go ahead while another handle has the file open for
    ' writing.
    Using stream As New FileStream(htmlFile.FullName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
      Using reader As New StreamReader(stream)
        Return GetCustomHtml(ownerId, reader.ReadToEnd)
      End Using
    End Using

  End Function

  ''' <summary>
  ''' User details are filled in only for owner ids up to 2, or when the signed-in user owns the
  ''' theme. Otherwise the tokens are left as they are. {ROLEID} is filled in for any signed-in
  ''' user.
  ''' </summary>
  Private Shared Function GetCustomHtml(ownerId As Integer, strHtml As String) As String
    Dim visibility As Boolean = False

    ' {ROLEID} is filled in before the visibility check, so any signed-in user gets it regardless
    ' of theme owner.
    If Session.IsAuthenticated Then
      strHtml = strHtml.Replace("{ROLEID}", CStr(Session.GetCurrentUser.RoleId))
    End If
    ' Legacy themes have owner 0, so they fall in this branch.
    If ownerId <= 2 Then
      visibility = True
    Else
      If Session.IsAuthenticated AndAlso Session.GetCurrentUser.OwnerId = ownerId Then
        visibility = True
      End If
    End If
    If visibility Then
      Dim user As SolneZa.SDK.Objects.User = Session.GetCurrentUser()
      strHtml = strHtml.Replace("%UserID%", user.UserId.ToString())
      strHtml = strHtml.Replace("%Username%", user.UserName.ToString())
      strHtml = strHtml.Replace("%FirstName%", user.FirstName.ToString())
      strHtml = strHtml.Replace("%LastName%", user.LastName.ToString())
      strHtml = strHtml.Replace("%Email%", user.Email1.ToString())
      strHtml = strHtml.Replace("%Email2%", user.Email2.ToString())
      strHtml = strHtml.Replace("%RegisterDate%", user.CreatedOn.ToUniversalTime.ToString())
      Try
        ' Seconds since the Unix epoch; for example, one day after it gives 86400. A value outside
        ' the Integer range makes CInt throw, and the catch writes "N/A" instead.
        Dim timestamp As Integer = CInt(user.CreatedOn.ToUniversalTime.Subtract(New DateTime(1970, 1, 1)).TotalSeconds)
        strHtml = strHtml.Replace("%RegisterTimestamp%", timestamp.ToString())
      Catch
        strHtml = strHtml.Replace("%RegisterTimestamp%", "N/A")
      End Try
      ' The parser runs only when one of its tokens is present and a page is available to supply
      ' the values.
      If ((strHtml.IndexOf("%RequestVar=") <> -1) Or (strHtml.IndexOf("%UserProperty=") <> -1)) And (Utility.Page IsNot Nothing) Then
        Dim xInput As New SolneZa.SDK.Scripting.InputParser(strHtml)
        Utility.Page.ReplaceValues(xInput)
        strHtml = xInput.GetOutput()
      End If
    End If
    Return strHtml
  End Function

  Public Shared Function GetCustomHtmlHeader() As String
    Return GetCustomHtmlGeneric("Theme_Header.html", "ThemeHtmlHeader")
  End Function

  Public Shared Function GetCustomHtmlFooter() As String
    Return GetCustomHtmlGeneric("Theme_Footer.html", "ThemeHtmlFooter")
  End Function

  ''' <summary>
  ''' The value comes from the custom config, then the system config, then the literal True. For
  ''' example, if the custom theme lacks StaticSidebar and the system theme sets False, the result
  ''' is False.
  ''' </summary>
  Public Shared Function IsSideBarEnabled() As Boolean
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    Dim systemTheme As SystemThemeInfo = GetSelectedSystemThemeInfo()
    If customTheme Is Nothing Then
      Return CBool(systemTheme.Configuration.GetValue("StaticSidebar", True))
    Else
      Return CBool(customTheme.Configuration.GetValue("StaticSidebar", systemTheme.Configuration.GetValue("StaticSidebar", True)))
    End If
  End Function

  ''' <summary>
  ''' Same three-level fallback as IsSideBarEnabled, ending in False.
  ''' </summary>
  Public Shared Function ManualToolTipCloseEnabled() As Boolean
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    Dim systemTheme As SystemThemeInfo = GetSelectedSystemThemeInfo()
    If customTheme Is Nothing Then
      Return CBool(systemTheme.Configuration.GetValue("EnableToolTipCloseButton", False))
    Else
      Return CBool(customTheme.Configuration.GetValue("EnableToolTipCloseButton", systemTheme.Configuration.GetValue("EnableToolTipCloseButton", False)))
    End If
  End Function

  ''' <summary>
  ''' Same three-level fallback, ending in False.
  ''' </summary>
  Public Shared Function IsFullScreenMode() As Boolean
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    Dim systemTheme As SystemThemeInfo = GetSelectedSystemThemeInfo()
    If customTheme Is Nothing Then
      Return CBool(systemTheme.Configuration.GetValue("FullScreenMode", False))
    Else
      Return CBool(customTheme.Configuration.GetValue("FullScreenMode", systemTheme.Configuration.GetValue("FullScreenMode", False)))
    End If
  End Function

  ''' <summary>
  ''' MobileView from the query string is honoured only under the Default system theme, and only a
  ''' true value returns early. CBool takes "true" or "1", but a text such as "yes" throws
  ''' InvalidCastException. Otherwise the custom theme's Mobile key decides.
  ''' </summary>
  Public Shared Function IsMobile() As Boolean
    If GetSelectedSystemThemeInfo.Name = "Default" Then
      If Not String.IsNullOrEmpty(HttpContext.Current.Request.QueryString("MobileView")) Then
        Dim mobileView As Boolean = CBool(HttpContext.Current.Request.QueryString("MobileView"))
        If mobileView Then Return True
      End If
    End If
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    If customTheme Is Nothing Then
      Return False
    Else
      Return CBool(customTheme.Configuration.GetValue("Mobile", False))
    End If
  End Function

  ''' <summary>
  ''' Same three-level fallback, ending in 5 icons.
  ''' </summary>
  Public Shared Function IconsPerRow() As Int32
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    Dim systemTheme As SystemThemeInfo = GetSelectedSystemThemeInfo()
    If customTheme Is Nothing Then
      Return CInt(systemTheme.Configuration.GetValue("IconsPerRow", 5))
    Else
      Return CInt(customTheme.Configuration.GetValue("IconsPerRow", systemTheme.Configuration.GetValue("IconsPerRow", 5)))
    End If
  End Function

  Public Shared Function SelectedThemeIsCustom() As Boolean
    Return GetSelectedCustomThemeInfo() IsNot Nothing
  End Function

  Public Shared Sub SetSelectedTheme(ByVal theme As String)
    SetSelectedTheme(theme, False)
  End Sub

  ''' <summary>
  ''' A hostname selection lives only in this request's variables, while any other selection goes to
  ''' the ".tcsi" cookie. Clearing the three cache keys makes the next Get call rebuild the theme
  ''' info from the new selection. Resolution itself calls this before it caches anything, so its
  ''' own results are not wiped.
  ''' </summary>
  Public Shared Sub SetSelectedTheme(ByVal theme As String, ByVal fromHostname As Boolean)
    Utility.PageLoadVariables("selectedThemeFromHostname") = fromHostname
    If fromHostname Then
      Utility.PageLoadVariables("_theme") = theme
    Else
      Utility.SetCookieValue(".tcsi", theme)
    End If
    If Utility.PageLoadVariables.Contains("selectedCustomThemeInfoLoaded") Then Utility.PageLoadVariables.Remove("selectedCustomThemeInfoLoaded")
    If Utility.PageLoadVariables.Contains("selectedCustomThemeInfo") Then Utility.PageLoadVariables.Remove("selectedCustomThemeInfo")
    If Utility.PageLoadVariables.Contains("selectedSystemThemeInfoLoaded") Then Utility.PageLoadVariables.Remove("selectedSystemThemeInfoLoaded")
  End Sub

  Public Shared Function IsThemeFromHostname() As Boolean
    ' An unset variable converts to False, meaning the theme did not come from a hostname.
    Return CBool(Utility.PageLoadVariables("selectedThemeFromHostname"))
  End Function

  ''' <summary>
  ''' A fixed answer; no theme setting is read.
  ''' </summary>
  Public Shared Function ResizeAllTabPages() As Boolean
    Return True
  End Function

  ''' <summary>
  ''' A file in the custom theme overrides the system one when the URL is relative, isn't under ~/,
  ''' tccontrolpanel/ or js/, and exists. Handler URLs have their prefix removed and are resolved
  ''' again. For example, "filehandler.ashx?file=img/a.png" is resolved as "img/a.png". Anything
  ''' left maps into the system theme folder.
  ''' </summary>
  Public Shared Function GetThemeFileUrl(ByVal url As String) As String
    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    If customTheme IsNot Nothing AndAlso url.StartsWith("~/") = False AndAlso url.StartsWith("tccontrolpanel/") = False AndAlso url.StartsWith("js/") = False Then
      If System.IO.File.Exists(Path.Combine(customTheme.PhysicalPath, url)) Then
        Return VirtualPathUtility.ToAbsolute(customTheme.VirtualPath & url)
      End If
    End If
    If url.StartsWith("tccontrolpanel/") Or url.StartsWith("javascript:") Then
      Return url
    Else
      If url.StartsWith("filehandler.ashx?file=") Then
        ' 22 is the length of "filehandler.ashx?file=".
        Return GetThemeFileUrl(url.Substring(22))
      End If
      If url.StartsWith("downloadhandler.ashx?file=") Then
        ' 26 is the length of "downloadhandler.ashx?file=".
        Return GetThemeFileUrl(url.Substring(26))
      End If
      If url.StartsWith("imagehandler.ashx?type=") Then
        Return url
      End If
      Return VirtualPathUtility.ToAbsolute(GetSelectedSystemThemeInfo().VirtualPath & url)
    End If

  End Function

  ''' <summary>
  ''' Checks the same custom-then-system order as GetThemeFileUrl, on physical paths instead of
  ''' URLs.
  ''' </summary>
  Public Shared Function ImageExists(ByVal url As String) As Boolean

    Dim customTheme As CustomThemeInfo = GetSelectedCustomThemeInfo()
    If customTheme IsNot Nothing AndAlso url.StartsWith("~/") = False AndAlso url.StartsWith("tccontrolpanel/") = False AndAlso url.StartsWith("js/") = False Then
      If System.IO.File.Exists(Path.Combine(customTheme.PhysicalPath, url)) Then
        Return True
      End If
    End If

    Dim themePhysicalPath As String = HttpContext.Current.Server.MapPath(GetSelectedSystemThemeInfo().VirtualPath & url)
    Return System.IO.File.Exists(themePhysicalPath)
  End Function

  Public Shared Function GetSelectedCustomThemeFullId() As String
    Dim themeInfo As CustomThemeInfo = GetSelectedCustomThemeInfo()
    If themeInfo Is Nothing Then
      Return String.Empty
    Else
      ' For example, owner 12 gives "12:<guid>", while a legacy theme gives "0:<guid>" because its
      ' owner is 0.
      Return themeInfo.FullId
    End If
  End Function

  ''' <summary>
  ''' Filled by GetSelectedCustomThemeInfo from one custom theme folder and its Theme.config.
  ''' </summary>
  Public Class CustomThemeInfo
    Public OwnerId As Int32
    Public Id As String = String.Empty
    Public Hostname As String = String.Empty
    Public IsDefault As Boolean
    Public VirtualPath As String = String.Empty
    Public PhysicalPath As String = String.Empty
    ''' <summary>
    ''' Created up front so LoadFromFile can be called on it directly.
    ''' </summary>
    Public Configuration As New XmlField
    Public LastWriteTime As DateTime

    Public ReadOnly Property FullId As String
      Get
        Return String.Format("{0}:{1}", OwnerId, Id)
      End Get
    End Property
  End Class

  ''' <summary>
  ''' Filled by GetSelectedSystemThemeInfo for a folder under ~/themes/system. Name is also the
  ''' folder name.
  ''' </summary>
  Public Class SystemThemeInfo
    Public Name As String = String.Empty
    Public VirtualPath As String = String.Empty
    Public LastWriteTime As DateTime
    Public Configuration As New XmlField
  End Class
End Class
