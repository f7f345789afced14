' Base controller for authenticated service pages. It builds the page icons for the service module
' from two sources: custom-icon game scripts and game links, including links from mods installed
' on the service. The icon list is cached per service, page, user, game and session. ReplaceValues
' layers game, service and script values onto a parser after the base values.
' EnforceFeaturePermission throws on a denied feature. LoadFeaturePermissions copies the current
' user's feature and group flags into ViewData once per controller instance.
Imports System.Web.Mvc
Imports System.Web.Security
Imports SolneZa.GameHosting.SDK
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.GameHosting.SDK.Web
Imports SolneZa.GameHosting.SDK.Web.MVC
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Web.MVC.Models
Imports Service = SolneZa.GameHosting.SDK.Objects.Service

Namespace Controllers
  ''' <summary>
  ''' MVC's Authorize filter on the base class makes every action of derived controllers require an
  ''' authenticated user.
  ''' </summary>
  <AuthorizeAttribute()>
  Public Class BaseServiceController
    Inherits BaseController

    ''' <summary>
    ''' Set at the end of LoadFeaturePermissions, so later calls on the same instance return at
    ''' once, even when passed a different game or service.
    ''' </summary>
    Private _customActionsLoaded As Boolean = False

    Protected Overrides Function BeginExecuteCore(callback As AsyncCallback, state As Object) As IAsyncResult
      Return MyBase.BeginExecuteCore(callback, state)
    End Function

    Public Overrides ReadOnly Property CustomServiceControllerName As String
      Get
        ' Removes every occurrence of "Controller", not only a suffix: "ServiceFilesController"
        ' gives "ServiceFiles", and "ControllerXController" gives "X".
        Return Me.GetType().Name.Replace("Controller", [String].Empty)
      End Get
    End Property

    Public Overrides Sub ReplaceValues(parser As Global.SolneZa.SDK.Scripting.InputParser)
      ' Base values go in first, then game, service and script values are added on top in that
      ' order.
      MyBase.ReplaceValues(parser)
      If Game.GetSelectedGame() IsNot Nothing Then Game.GetSelectedGame().ReplacePropertyValues(parser)
      If Service.GetSelectedService() IsNot Nothing Then Service.GetSelectedService().ReplacePropertyValues(parser)
      ' The selected game script is used when the load-type query parameter is absent or equals
      ' the global load type, and a script is selected. In every other case, including an absent
      ' parameter with no selected script, the selected global game script is tried instead. It is
      ' registered under the "GameScript" prefix.
      If (System.Web.HttpContext.Current.Request.QueryString(ServiceMVCModule.ScriptLoadTypeParameter) Is Nothing OrElse System.Web.HttpContext.Current.Request.QueryString(ServiceMVCModule.ScriptLoadTypeParameter) = GameScriptController.ScriptLoadType_Global) AndAlso GameScript.GetSelectedGameScript() IsNot Nothing Then
        GameScript.GetSelectedGameScript().ReplacePropertyValues(parser)
      ElseIf GlobalGameScript.GetSelectedGlobalGameScript() IsNot Nothing Then
        GlobalGameScript.GetSelectedGlobalGameScript().ReplacePropertyValues("GameScript", parser)
      End If
    End Sub

    Protected Overrides Function GetPageIcons(moduleId As String, pageId As Integer) As List(Of PageIconInfo)
      ' ToList makes a new list, so the AddRange below never adds items to the list the base
      ' returned.
      Dim pageIcons As List(Of PageIconInfo) = MyBase.GetPageIcons(moduleId, pageId)
      If pageIcons IsNot Nothing Then
        pageIcons = pageIcons.ToList()
      ElseIf pageIcons Is Nothing Then
        pageIcons = New List(Of PageIconInfo)()
      End If

      ' Only the service module gets the extra icons; any other module gets the base icons
      ' unchanged.
      Select Case moduleId
        Case ServiceMVCModule.ModuleName
          pageIcons.AddRange(GetServicePageIcons(moduleId, pageId))
      End Select

      Return pageIcons
    End Function

    ''' <summary>
    ''' The selected service must be non-null here, because its members are read without a check to
    ''' build the cache key.
    ''' </summary>
    Private Function GetServicePageIcons(moduleId As String, pageId As Integer) As List(Of PageIconInfo)
      Dim svc As Service = Service.GetSelectedService()
      ' The key includes the user id, so icons filtered by one user's permissions are never
      ' returned to another user, and the session id, as the links carry it. Colons in CreatedOn
      ' are turned into dashes before going into the key.
      Dim cacheKey As String = String.Format(CacheKeys.ServicePageIcons, svc.ServiceId, svc.CreatedOn.ToString().Replace(":"c, "-"c), moduleId, pageId, Global.SolneZa.SDK.Session.GetCurrentUser().UserId, svc.GameId, Me.Session.SessionID)
      Dim cached As Object = Global.SolneZa.SDK.Cache.GetFromCache(cacheKey)
      ' A cache hit returns the stored list itself; GetPageIcons only copies its items into its
      ' own list.
      If cached IsNot Nothing Then Return CType(cached, List(Of PageIconInfo))
      ' The category rows are looked up with Rows.Find, which needs the table to have a primary
      ' key.
      Dim ds As DataTable = BaseController.GetDataRows()

      Dim pageIcons As New List(Of PageIconInfo)()
      ' Only page 23 produces icons; any other page id yields an empty list, which is still cached
      ' below.
      Select Case pageId
        Case 23
          Dim linkScripts As ObjectList = Game.GetSelectedGame().AllScripts
          Dim _linkScripts As New List(Of GameScript)()
          Dim mods As ObjectList = Nothing
          For Each linkScript As GameScript In linkScripts
            ' A script qualifies when it is a custom icon, targets any OS or the selected server's
            ' OS, and the current user may execute it on the selected server and service.
            If linkScript.ServiceEvent = ServiceEvent.CustomIcon AndAlso (linkScript.OperatingSystem = Global.SolneZa.SDK.Objects.OperatingSystem.Any OrElse linkScript.OperatingSystem = Global.SolneZa.SDK.Objects.Server.GetSelectedServer().OperatingSystem) AndAlso linkScript.CurrentUserHasExecutePermission(Global.SolneZa.SDK.Objects.Server.GetSelectedServer(), Service.GetSelectedService()) Then
              Dim allowed As Boolean = False
              ' A script bound to a mod is shown only when that mod, found by the composite key
              ' (GameId, ModId), is installed on the service. The mod list is loaded at most once
              ' and reused for the links further down.
              If linkScript.ModId > 0 Then
                If mods Is Nothing Then mods = Game.GetSelectedGame().Mods
                Dim linkMod As GameMod = CType(mods.FindByKey(New Object() {linkScript.GameId, linkScript.ModId}), GameMod)
                If linkMod IsNot Nothing AndAlso svc.InstalledMods.Contains(linkMod.UniqueModId) Then allowed = True
              Else
                allowed = True
              End If
              If allowed Then _linkScripts.Add(linkScript)
            End If
          Next

          For Each linkScript As GameScript In _linkScripts
            Dim pageIcon As New PageIconInfo()
            Dim attributes As New Dictionary(Of String, Object)()
            ' With game 5, mod 0 and script 12 this gives "script_5_0_12".
            attributes.Add("data-id", String.Format("script_{0}_{1}_{2}", linkScript.GameId, linkScript.ModId, linkScript.ScriptId))
            attributes.Add("data-action", "link")
            attributes.Add("data-feature", "ManageScripts")
            ' The ticket is issued now in UTC and expires one year later, and it is not
            ' persistent. Its user data joins feature, action, script, mod and game with pipes,
            ' for example "ManageScripts|link|12|0|5". It is encrypted with FormsAuthentication
            ' before going into data-ticket.
            Dim ticket As New FormsAuthenticationTicket(1, "data-ticket", DateTime.Now.ToUniversalTime(), DateTime.Now.ToUniversalTime().AddYears(1), False, String.Format("{0}|{1}|{2}|{3}|{4}", attributes("data-feature"), attributes("data-action"), linkScript.ScriptId, linkScript.ModId, linkScript.GameId))
            attributes.Add("data-ticket", FormsAuthentication.Encrypt(ticket))
            attributes.Add("data-newpage", "false")
            attributes.Add("data-popup", "false")
            Dim hasPrompt As Boolean = False
            Dim popup As Boolean = False
            If linkScript.ExecuteInPopup Then
              attributes("data-popup") = "true"
              popup = True
            End If
            ' A script that prompts for variables links to the launch page without a postback.
            ' Otherwise the icon posts back after showing either the script's custom prompt or the
            ' default confirm message.
            If linkScript.PromptVariables Then
              ' The Game query value is 1 when the script's GameId is 0, and 0 otherwise.
              pageIcon.NavigateUrl = Url.Content(String.Format("~/Admin/Service.mvc{0}/{1}/{2}?Script={3}&Mod={4}&Game={5}", "", ServicePageLinkController.PageId_ScriptLaunch, Service.GetSelectedService().ServiceId, linkScript.ScriptId, linkScript.ModId, IIf(linkScript.GameId = 0, 1, 0)))
              pageIcon.PostBack = False
            Else
              If String.IsNullOrEmpty(linkScript.CustomPrompt) Then
                attributes("data-prompt") = Global.SolneZa.GameHosting.SDK.Web.Resources.PostBackIconEventHandlers.CustomScriptHandler.Message_Confirm
              Else
                attributes("data-prompt") = linkScript.CustomPrompt
              End If
              pageIcon.PostBack = True
              pageIcon.NavigateUrl = Url.Content(String.Format("~/Admin/Service.mvc{0}/{1}/{2}?Script={3}&Mod={4}&Game={5}", "", IIf(hasPrompt, ServicePageLinkController.PageId_ScriptRunWithPrompt, IIf(popup, ServicePageLinkController.PageId_ScriptRunPopup, ServicePageLinkController.PageId_ScriptRun)), Service.GetSelectedService().ServiceId, linkScript.ScriptId, linkScript.ModId, IIf(linkScript.GameId = 0, 1, 0)))
            End If
            With pageIcon
              .NewPage = False
              .Text = linkScript.Name
              .ToolTip = linkScript.Description
              .Attributes = attributes
              ' Without an image, all three sizes use the default product icon. With one, the
              ' 64x64 size uses the URL directly, while the 16x16 and 24x24 sizes go through
              ' Image.ashx with the source URL-encoded.
              If String.IsNullOrEmpty(linkScript.ImageUrl) Then
                .Attributes("data-alternateicon") = False
                .ImageUrl64x64 = Url.Content("~/img/ProductDefault.png")
                .ImageUrl16x16 = Url.Content("~/img/ProductDefault.png")
                .ImageUrl24x24 = Url.Content("~/img/ProductDefault.png")
              Else
                .Attributes("data-alternateicon") = True
                .ImageUrl64x64 = Url.Content(linkScript.ImageUrl)
                .ImageUrl16x16 = Url.Content(String.Format("~/Image.ashx?width=16&height=16&url={0}", System.Web.HttpUtility.UrlEncode(linkScript.ImageUrl)))
                .ImageUrl24x24 = Url.Content(String.Format("~/Image.ashx?width=24&height=24&url={0}", System.Web.HttpUtility.UrlEncode(linkScript.ImageUrl)))
              End If
            End With
            pageIcon.CategoryId = linkScript.CategoryId
            ' Category details come from the row whose key is the category id. A missing row or a
            ' DBNull column leaves that property at its default.
            If pageIcon.CategoryId > 0 Then
              Dim r As DataRow = ds.Rows.Find(pageIcon.CategoryId)
              If r IsNot Nothing Then
                If Not IsDBNull(r(ColumnsNames.PageIcon_CategoryName)) Then pageIcon.CategoryName = r(ColumnsNames.PageIcon_CategoryName).ToString()
                If Not IsDBNull(r(ColumnsNames.PageIcon_CategorySortOrder)) Then pageIcon.CategoryOrder = CInt(r(ColumnsNames.PageIcon_CategorySortOrder))
                If Not IsDBNull(r(ColumnsNames.PageIcon_CategoryIcon)) Then pageIcon.CategoryIcon = r(ColumnsNames.PageIcon_CategoryIcon).ToString()
              End If
            End If
            pageIcons.Add(pageIcon)
          Next

          ' Links from installed mods are appended to this list, so game and mod links go through
          ' one loop.
          Dim links As ObjectList = Game.GetSelectedGame().Links
          If svc.InstalledMods.Length > 0 Then
            If mods Is Nothing Then mods = Game.GetSelectedGame().Mods
            If mods.Count > 0 Then
              Dim modsToCheck As New List(Of Integer)()
              ' Mods are matched to the service by UniqueModId, but links are fetched by ModId.
              For Each m As GameMod In mods
                If svc.InstalledMods.Contains(m.UniqueModId) Then
                  modsToCheck.Add(m.ModId)
                End If
              Next

              ' The mod-link query is skipped when no known mod is installed on the service.
              If modsToCheck.Count > 0 Then
                Dim modLinks As ObjectList = Game.GetSelectedGame().GetModLinks(modsToCheck.ToArray())
                For Each obj As GameLink In modLinks
                  links.Add(obj)
                Next
              End If
            End If
          End If

          For Each l As GameLink In links
            ' Links the current user may not use on the selected server and service produce no
            ' icon.
            If l.CurrentUserHasPermission(Global.SolneZa.SDK.Objects.Server.GetSelectedServer(), Service.GetSelectedService()) Then
              Dim pageIcon As New PageIconInfo()
              Dim attributes As New Dictionary(Of String, Object)()
              attributes.Add("data-id", String.Format("link_{0}_{1}_{2}", l.GameId, l.ModId, l.LinkId))

              ' [Game] and [Port] are rewritten to property tokens before the string goes through
              ' ReplaceValues.
              Dim linkUrl As String = ReplaceValues(l.Url.Replace("[Game]", "[PropertyValue=Game.GameCode]").Replace("[Port]", "[PropertyValue=Server.Port]"))
              Dim imageUrl As String = ReplaceValues(l.ImageUrl.Replace("[Game]", "[PropertyValue=Game.GameCode]").Replace("[Port]", "[PropertyValue=Server.Port]"))

              ' Each non-null service variable replaces both its [name] and {name} forms. For
              ' example, variable Map=de_dust turns "/x?m={Map}" into "/x?m=de_dust". The loop is
              ' skipped when the URL has neither bracket.
              If linkUrl.IndexOf("[") <> -1 Or linkUrl.IndexOf("{") <> -1 Then
                Dim vars As Global.SolneZa.SDK.Database.XmlField = svc.Variables
                For Each v As String In vars.Keys
                  If vars(v) IsNot Nothing Then
                    linkUrl = linkUrl.Replace([String].Format("[{0}]", v), CStr(vars(v)))
                    linkUrl = linkUrl.Replace([String].Format("{{{0}}}", v), CStr(vars(v)))
                  End If
                Next
              End If
              ' The same variable substitution as for the link URL, applied to the image URL.
              If imageUrl.IndexOf("[") <> -1 Or imageUrl.IndexOf("{") <> -1 Then
                Dim vars As Global.SolneZa.SDK.Database.XmlField = svc.Variables
                For Each v As String In vars.Keys
                  If vars(v) IsNot Nothing Then
                    imageUrl = imageUrl.Replace([String].Format("[{0}]", v), CStr(vars(v)))
                    imageUrl = imageUrl.Replace([String].Format("{{{0}}}", v), CStr(vars(v)))
                  End If
                Next
              End If

              Dim server As Global.SolneZa.SDK.Objects.Server = Global.SolneZa.SDK.Objects.Server.GetSelectedServer()
              If server IsNot Nothing Then
                ' For i from 1 to 15, the server property whose name comes from
                ' ReplaceTableProperty is read by reflection. Its value replaces the matching
                ' server token in both URLs.
                For i As Integer = 1 To 15
                  Dim pi As String = CStr(Global.SolneZa.SDK.Misc.Reflection.GetPropertyValue(server, String.Format(CacheKeys.ReplaceTableProperty, i)))
                  linkUrl = linkUrl.Replace([String].Format("[{0}]", String.Format(CacheKeys.ReplaceTableProperty_Server, i)), pi)
                  imageUrl = imageUrl.Replace([String].Format("[{0}]", String.Format(CacheKeys.ReplaceTableProperty_Server, i)), pi)
                Next
              End If

              Dim datacenter As Global.SolneZa.SDK.Objects.Datacenter = Global.SolneZa.SDK.Objects.Datacenter.GetSelectedDatacenter()
              If datacenter IsNot Nothing Then
                ' The same 15-slot substitution as for the server, using the selected datacenter
                ' and its own token format.
                For i As Integer = 1 To 15
                  Dim pi As String = CStr(Global.SolneZa.SDK.Misc.Reflection.GetPropertyValue(datacenter, String.Format(CacheKeys.ReplaceTableProperty, i)))
                  linkUrl = linkUrl.Replace([String].Format("[{0}]", String.Format(CacheKeys.ReplaceTableProperty_Datacenter, i)), pi)
                  imageUrl = imageUrl.Replace([String].Format("[{0}]", String.Format(CacheKeys.ReplaceTableProperty_Datacenter, i)), pi)
                Next
              End If

              ' {SESSIONID} is substituted per session; the cache key holds the session id.
              linkUrl = linkUrl.Replace("{SESSIONID}", Me.Session.SessionID)
              imageUrl = imageUrl.Replace("{SESSIONID}", Me.Session.SessionID)

              ' Root-relative URLs are resolved against the application path; absolute URLs stay
              ' as they are.
              If linkUrl.StartsWith("/") Then
                linkUrl = Url.Content(linkUrl)
              End If

              With pageIcon
                ' Links that open inside the panel go through the ViewLink page by service and
                ' link id, so the substituted linkUrl is not used for them.
                If l.OpenInsidePanel Then
                  .NavigateUrl = Url.Content([String].Format("~/Admin/Service.mvc/ViewLink/{0}/{1}", svc.ServiceId, l.LinkId))
                Else
                  .NavigateUrl = linkUrl
                End If
                .PostBack = False
                .NewPage = l.NewPage
                .Text = l.Name
                .ToolTip = l.Description
                .Attributes = attributes
                If [String].IsNullOrEmpty(imageUrl) Then
                  .Attributes("data-alternateicon") = False
                  .ImageUrl64x64 = "~/img/ProductDefault.png"
                  .ImageUrl16x16 = "~/img/ProductDefault.png"
                  .ImageUrl24x24 = "~/img/ProductDefault.png"
                Else
                  .Attributes("data-alternateicon") = True
                  .ImageUrl64x64 = imageUrl
                  .ImageUrl16x16 = Url.Content([String].Format("~/Image.ashx?width=16&height=16&url={0}", System.Web.HttpUtility.UrlEncode(imageUrl)))
                  .ImageUrl24x24 = Url.Content([String].Format("~/Image.ashx?width=24&height=24&url={0}", System.Web.HttpUtility.UrlEncode(imageUrl)))
                End If
              End With

              pageIcon.CategoryId = l.CategoryId
              ' The same category lookup as for script icons.
              If pageIcon.CategoryId > 0 Then
                Dim r As DataRow = ds.Rows.Find(pageIcon.CategoryId)
                If r IsNot Nothing Then
                  If Not IsDBNull(r(ColumnsNames.PageIcon_CategoryName)) Then pageIcon.CategoryName = r(ColumnsNames.PageIcon_CategoryName).ToString()
                  If Not IsDBNull(r(ColumnsNames.PageIcon_CategorySortOrder)) Then pageIcon.CategoryOrder = CInt(r(ColumnsNames.PageIcon_CategorySortOrder))
                  If Not IsDBNull(r(ColumnsNames.PageIcon_CategoryIcon)) Then pageIcon.CategoryIcon = r(ColumnsNames.PageIcon_CategoryIcon).ToString()
                End If
              End If

              pageIcons.Add(pageIcon)
            End If
          Next
      End Select

      ' Every result is stored, including an empty list, keyed as described above.
      Global.SolneZa.SDK.Cache.StoreToCache(cacheKey, pageIcons)

      Return pageIcons
    End Function

    Protected Sub EnforceFeaturePermission(feature As String)
      ' A user who is not a sub-user is exempt from the check for the sub-user access-management
      ' feature. Every other feature and user needs the permission on the selected service. Both
      ' operands of And are evaluated, so the current user is always read.
      If Not (feature = SecurityController.Feature_SubUsers_ManageServiceAccess And Not Global.SolneZa.SDK.Session.GetCurrentUser().IsSubUser) Then
        If Service.GetSelectedService().GetPermission(feature).CurrentUserHasPermission() = False Then
          ' The feature name is appended to the access-denied message, for example "
          ' (Feature=Files.Edit)".
          Throw New SecurityException(Global.SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied & String.Format(" (Feature={0})", feature))
        End If
      End If
    End Sub

    ''' <summary>
    ''' ViewData receives one "feature-canmanage-&lt;key&gt;" flag per game permission. The
    ''' permissions are taken from the template game when FeaturePermissionsTemplate is non-zero,
    ''' for example template 7 reads game 7's permissions, and otherwise from the game itself.
    ''' </summary>
    Protected Sub LoadFeaturePermissions(game As Game, service As Service)
      If _customActionsLoaded = False Then
        For Each permission As GamePermission In GamePermission.GetGamePermissions(If(game.FeaturePermissionsTemplate = 0, game.GameId, game.FeaturePermissionsTemplate))
          ViewData(String.Format("feature-canmanage-{0}", permission.PermissionKey)) = service.GetPermission(permission.PermissionKey).CurrentUserHasPermission()
        Next
        ' Only sub-users are checked for the access-management feature; every other user gets
        ' True.
        If Global.SolneZa.SDK.Session.GetCurrentUser().IsSubUser Then
          ViewData("feature-canmanage-SubUsers.ManageServiceAccess") = service.GetPermission(SecurityController.Feature_SubUsers_ManageServiceAccess).CurrentUserHasPermission()
        Else
          ViewData("feature-canmanage-SubUsers.ManageServiceAccess") = True
        End If

        Dim limitGroups As New PermissionsParser("Games.Settings.LimitToGroups")
        ' An empty group list sets the flag to False rather than checking membership.
        If limitGroups.Groups.Length > 0 Then
          ViewData("CurrentUserMemberOfLimitGroups") = SecurityManager.UserHasGroupPermissions(Global.SolneZa.SDK.Session.GetCurrentUser(), limitGroups.Groups)
        Else
          ViewData("CurrentUserMemberOfLimitGroups") = False
        End If
        Dim preventGroups As New PermissionsParser("Games.Settings.PreventFromGroups")
        ' The same rule as for the limit groups: with no groups configured, the flag is False.
        If preventGroups.Groups.Length > 0 Then
          ViewData("CurrentUserMemberOfPreventGroups") = SecurityManager.UserHasGroupPermissions(Global.SolneZa.SDK.Session.GetCurrentUser(), preventGroups.Groups)
        Else
          ViewData("CurrentUserMemberOfPreventGroups") = False
        End If

        ' Set only after all flags are written, so the whole block runs once per controller
        ' instance.
        _customActionsLoaded = True
      End If
    End Sub
  End Class
End Namespace
