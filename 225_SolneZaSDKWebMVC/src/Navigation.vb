' Builds the per-user menu tree and the breadcrumb trail for the MVC site from the site map, the
' cached category table and the role's page list. It also converts between module ids, page URLs
' and their friendly route names. GetNavigation serves the tree from a per-user cache and calls
' BuildNavigation only when the tree is absent. BuildNavigation adds Home, the categories, the
' permitted pages and a settings group, then prunes empty branches. Parents are found through
' FindByValue on the Value key "CategoryId_ModuleId", so a category must be in the tree before its
' pages and children can be filed under it. GetBreadCrumb walks from the current page up through
' parent links or a pluggable parent handler, using the same CreatePageUrlController the menu
' uses.
Imports System.Globalization
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security

''' <summary>
''' Provides methods to work with SolneZa navigation
''' </summary>
Public Class Navigation

    ''' <summary>
    ''' Recursively looks for the <paramref name="withValue"/> in the children of <paramref name="fromList"/>
    ''' </summary>
    ''' <param name="fromList">The list to search</param>
    ''' <param name="withValue">The text to search for</param>
    ''' <returns>A <see cref="NavigationItem"/> when a matching value was found. Nothing if otherwise.</returns>
    Private Function FindByValue(fromList As List(Of NavigationItem), withValue As String) As NavigationItem

        ' Depth-first search: each item is tested before its descendants, so the first match in
        ' tree order wins.
        For Each item In fromList

            If item.Value.Equals(withValue) Then
                Return item
            End If

            ' When nothing matches below, the recursion returns Nothing, so this loop and all
            ' callers test the result's Id for emptiness rather than comparing the result itself.
            Dim searchResult = FindByValue(item.Items, withValue)

            If Not String.IsNullOrEmpty(searchResult.Id) Then
                Return searchResult
            End If

        Next

        ' Callers detect "not found" by an empty Id on the returned item.
        Return Nothing

    End Function


    ''' <summary>
    ''' Resolves the link for a site map or role page row in priority order: an explicit
    ''' RedirectToRoute, then a CustomController/CustomAction pair routed through the MVC UrlHelper,
    ''' and otherwise a "/{module}/{page}" path built from friendly names. For example PageUrl
    ''' "~/Pages/Users.aspx?id=3" in module "Admin" gives "/Administration/Users?id=3".
    ''' </summary>
    Private Function CreatePageUrlController(ByVal controller As System.Web.Mvc.Controller, pageInfo As DataRow) As String
        ' The RedirectToRoute column is optional in the passed row's table, so its presence is
        ' checked before the value is read.
        If (pageInfo.Table.Columns.Contains("RedirectToRoute") AndAlso Not IsDBNull(pageInfo("RedirectToRoute")) AndAlso Not String.IsNullOrEmpty(CType(pageInfo("RedirectToRoute"), String))) Then
            Return CType(pageInfo("RedirectToRoute"), String)
        End If

        ' Both custom values must be non-null and non-empty; either one alone falls through to the
        ' friendly path.
        If ((Not IsDBNull(pageInfo("CustomController"))) And (Not IsDBNull(pageInfo("CustomAction")))) AndAlso ((Not String.IsNullOrEmpty(CStr(pageInfo("CustomController")))) And (Not String.IsNullOrEmpty(CStr(pageInfo("CustomAction"))))) Then
            Return controller.Url.Action(CType(pageInfo("CustomAction"), String), CType(pageInfo("CustomController"), String))
        End If

        Dim requestUrl As String = CType(pageInfo("PageUrl"), String)
        Dim urlAppend As String = String.Empty

        ' Keeps the query string, including its leading "?", to append later, because
        ' GetPageFriendlyName drops everything after the first dot.
        If requestUrl.IndexOf("?") <> -1 Then
            urlAppend = requestUrl.Substring(requestUrl.IndexOf("?"))
        End If

        Return String.Format("/{0}/{1}", GetModuleFriendlyName(CType(pageInfo("ModuleId"), String)), GetPageFriendlyName(requestUrl)) + urlAppend
    End Function

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted DataTable filter literal: "O'Neil"
    ''' becomes "O''Neil". Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function EscapeFilterValue(value As String) As String
        If value Is Nothing Then
            Return value
        End If

        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Takes the text after the last "/" up to the first ".": "~/Pages/Users.aspx?id=3" gives
    ''' "Users". A URL with neither a slash nor a dot is returned whole.
    ''' </summary>
    Public Shared Function GetPageFriendlyName(ByVal pageUrl As String) As String
        Return pageUrl.Substring(pageUrl.LastIndexOf("/") + 1).Split("."c)(0)
    End Function

    ''' <summary>
    ''' Finds the first site map row of the module whose PageUrl contains "/" followed by the
    ''' friendly name and returns its PageId. It returns 0 when no row matches.
    ''' </summary>
    Public Shared Function GetPageIdFromFriendlyName(moduleId As String, pageFriendlyName As String) As Integer

        ' LIKE with surrounding wildcards is a substring test, so when several pages contain the
        ' name, the first row in the site map's order wins.
        Dim pageInfo = Utility.GetSiteMap().Select(String.Format("ModuleId = '{0}' AND PageUrl LIKE '%/{1}%'", EscapeFilterValue(moduleId), EscapeFilterValue(pageFriendlyName))).FirstOrDefault

        If pageInfo Is Nothing Then
            Return 0
        End If

        Return CInt(pageInfo("PageId"))

    End Function

    ''' <summary>
    ''' Same lookup as GetPageIdFromFriendlyName, but it returns the stored PageUrl, or an empty
    ''' string when nothing matches.
    ''' </summary>
    Public Shared Function GetPageUrlFromFriendlyName(moduleId As String, pageFriendlyName As String) As String

        Dim pageInfo = Utility.GetSiteMap().Select(String.Format("ModuleId = '{0}' AND PageUrl LIKE '%/{1}%'", EscapeFilterValue(moduleId), EscapeFilterValue(pageFriendlyName))).FirstOrDefault

        If pageInfo Is Nothing Then
            Return String.Empty
        End If

        Return CStr(pageInfo("PageUrl"))

    End Function

    ''' <summary>
    ''' Maps a module id to the first path segment of friendly URLs; unknown ids give Nothing. This
    ''' map must stay the exact inverse of GetModuleIdFromFriendlyName, or routed URLs won't resolve
    ''' back to their module.
    ''' </summary>
    Public Shared Function GetModuleFriendlyName(moduleId As String) As String

        Select Case moduleId
            Case "Admin"
                Return "Administration"
            Case "GameHosting"
                Return "GameServers"
            Case "VirtualHosting"
                Return "VirtualSites"
            Case "Ftp"
                Return "FtpAccounts"
            Case "DedicatedServer"
                Return "DedicatedServers"
            Case "VoiceHosting"
                Return "VoiceServers"
        End Select

        Return Nothing

    End Function

    ''' <summary>
    ''' Reverse of GetModuleFriendlyName, turning a URL segment back into a module id. Matching is
    ''' case-sensitive, and unknown names give Nothing.
    ''' </summary>
    Public Shared Function GetModuleIdFromFriendlyName(friendlyName As String) As String

        Select Case friendlyName
            Case "Administration"
                Return "Admin"
            Case "GameServers"
                Return "GameHosting"
            Case "VirtualSites"
                Return "VirtualHosting"
            Case "FtpAccounts"
                Return "Ftp"
            Case "DedicatedServers"
                Return "DedicatedServer"
            Case "VoiceServers"
                Return "VoiceHosting"
        End Select

        Return Nothing

    End Function

    ''' <summary>
    ''' Gets the server side navigation as it should be. Checks user permissions to hide inaccessible pages.
    ''' Marks current page/controller's category with CurrentCategory=True.
    ''' </summary>
    Public Function GetNavigation(controller As Controllers.BaseController) As List(Of NavigationItem)

        Dim watch As Stopwatch = Stopwatch.StartNew()

        Dim currentUser = Session.GetCurrentUser()
        ' The key combines the user id with the account's creation time, with colons replaced by
        ' dashes, so each user gets a separately cached tree.
        Dim cacheKey = String.Format("navigation_{0}_{1}", Session.GetCurrentUser().UserId, currentUser.CreatedOn.ToString.Replace(":"c, "-"c))

        ' A browser refresh drops this user's cached tree so it is rebuilt with current
        ' permissions.
        If Utility.BrowserRequestedRefresh() Then
            Cache.DeleteValueFromCache(cacheKey)
        End If

        Dim navigation As List(Of NavigationItem) = Nothing

        Dim cachedContent = Cache.GetFromCache(cacheKey)

        ' BuildNavigation runs only on a cache miss. Its result is stored before the per-request
        ' marks below are applied.
        If cachedContent Is Nothing Then

            navigation = BuildNavigation(controller)
            Cache.StoreToCache(cacheKey, navigation)

        Else

            navigation = CType(cachedContent, List(Of NavigationItem))

        End If

        ' A fresh outer list is made so the top-level replacements below are written to the copy
        ' rather than to the list held in the cache.
        navigation = New List(Of NavigationItem)(navigation)

        For i = 0 To navigation.Count - 1

            ' The top-level entry whose controller matches the request is marked current, and the
            ' Dashboard controller also highlights the Home entry.
            If (navigation(i).ControllerName = controller.Controller) Or (controller.Controller = "Dashboard" And navigation(i).ControllerName = "Home") Then
                Dim nav = navigation(i)
                nav.CurrentCategory = True
                navigation(i) = nav
            End If

            ' Each top-level entry and each of its direct children gets its position as Index;
            ' deeper levels are not renumbered. Items are read, changed and written back so the
            ' update is stored in the list.
            Dim item = navigation(i)
            item.Index = i

            navigation(i) = item

            Dim navigationI = navigation(i)
            For j = 0 To navigationI.Items.Count - 1

                item = navigationI.Items(j)
                item.Index = j

                navigationI.Items(j) = item

            Next

        Next

        'Add logout link
        Dim homeIndex = navigation.FindIndex(Function(x) x.Id = "Home")

        ' On the home page itself, the Home entry becomes a category whose only child is a logout
        ' entry. Elsewhere it becomes a plain link to Home/Index with no children.
        If homeIndex <> -1 Then

            Dim logoutInfo = navigation(homeIndex)

            If controller.Controller = "Home" And controller.Action = "Index" Then
                logoutInfo.NavigateUrl = "Home/Index"
                logoutInfo.IsCategory = True
                logoutInfo.Items.Clear()
                logoutInfo.Items.Add(New NavigationItem("logout", "Logout", "Home/Index"))
            Else
                logoutInfo.NavigateUrl = controller.Url.Action("Index", "Home")
                logoutInfo.IsCategory = False
                logoutInfo.Items.Clear()
            End If

            navigation(homeIndex) = logoutInfo

        End If

        Return navigation

    End Function


    ''' <summary>
    ''' Builds the uncached tree for the current user: Home, then categories from
    ''' TranslatedPagesWithCategories, then every permitted role page under its category, then a
    ''' settings group. Finally it prunes branches without reachable links, and it returns an empty
    ''' list for an unauthenticated session.
    ''' </summary>
    Private Function BuildNavigation(controller As Controllers.BaseController) As List(Of NavigationItem)

        Dim showHiddenPages As Boolean = False

        Dim currentUser = Session.GetCurrentUser()

        Try

            ' Hidden pages are shown to admins, to sub-admins whose OwnerId is 2, and to users
            ' holding the ViewHiddenPages permission.
            If currentUser.UserType = UserType.Admin Then
                showHiddenPages = True
            ElseIf currentUser.UserType = UserType.SubAdmin AndAlso currentUser.OwnerId = 2 Then
                showHiddenPages = True
            ElseIf currentUser.UserType = UserType.User AndAlso
                   SecurityManager.CurrentUserHasPermission(StandardPermission.ViewHiddenPages) Then
                showHiddenPages = True
            End If

        Catch ex As ArgumentOutOfRangeException
            ' If reading the user's type or permissions throws ArgumentOutOfRangeException, the
            ' session is ended and the browser is sent to Home/Index.
            Session.LogOut()

            Utility.Redirect("Home/Index")
        End Try

        Dim navigation As New List(Of NavigationItem)

        If Not Global.SolneZa.SDK.Session.IsAuthenticated() Then
            Return navigation
        End If

        Dim databaseProvider = Extensions.PageExtensions.GetDatabaseConnection()

        'Select Categories and Pages from cache, or fetch them from database if not yet in cache
        Dim categoriesTableCacheKey = "PagesAndCategories_TranslatedV4"
        ' The category table is cached under one key shared by all users, while the role page list
        ' is cached per role id.
        Dim pagesTableCacheKey = "RolePages_ByRole_V4" & CStr(Global.SolneZa.SDK.Session.GetCurrentUser().RoleId)

        Dim siteMapTable = Utility.GetSiteMap()
        Dim languagePages = LanguagePage.GetSiteMap()

        Dim categoriesTable As DataTable = CType(Cache.GetFromCache(categoriesTableCacheKey), DataTable)
        Dim languagePageCategories = LanguagePageCategory.GetCategories()

        ' On a cache miss, all category rows are loaded ordered by ParentCategoryId then
        ' SortOrder, and the table is cached for later requests and users.
        If categoriesTable Is Nothing Then
            Dim order = New OrderList From {
                "ParentCategoryId",
                "SortOrder"
            }

            Dim columns = New ColumnList() From {
                "*"
            }

            categoriesTable = databaseProvider.TableSelect(columns,
                                                           New TableList("TranslatedPagesWithCategories"),
                                                           New WhereList(),
                                                           order)

            Cache.StoreToCache(categoriesTableCacheKey, categoriesTable)
        End If

        'Always add "home" link first
        Dim homeInfo = New NavigationItem("Home", Resources.Site.Home, controller.Url.Action("Index", "Home"), "Index", "Home")

        navigation.Add(homeInfo)

        ' Rows are processed in table order. A child category is attached only if its parent is
        ' already in the tree, so parents must come first.
        For Each drCat As DataRow In categoriesTable.Rows

            ' Id has the form "Module_Category", while Value, set below, is "Category_Module";
            ' every parent lookup goes through Value.
            Dim categoryInfo As New NavigationItem(String.Format("{0}_{1}", drCat("ModuleId"), drCat("CategoryId")), CStr(drCat("DisplayName")))

            ' Category 2 of the Admin module is skipped unless the user may see hidden pages.
            If (showHiddenPages = False AndAlso CType(drCat("ModuleId"), String) = "Admin") And CType(drCat("CategoryId"), Integer) = 2 Then
                Continue For
            End If

            ' When a translation exists for the current culture, it replaces the display name.
            Dim category = languagePageCategories.FindByKey(CultureInfo.CurrentCulture.Name, drCat("ModuleId"), drCat("CategoryId"))

            If category IsNot Nothing Then
                categoryInfo.Text = CType(category, LanguagePageCategory).Name
            End If

            categoryInfo.Value = String.Format("{0}_{1}", CType(drCat("CategoryId"), String), CType(drCat("ModuleId"), String))

            categoryInfo.IsCategory = True

            ' A category with a PageId becomes a link only if that page is in the site map and the
            ' user holds its required permissions.
            If Not IsDBNull(drCat("PageId")) AndAlso CType(drCat("PageId"), Integer) > 0 Then

                ' Rows.Find needs the site map table's primary key to be PageId then ModuleId, in
                ' that order.
                Dim drPage = siteMapTable.Rows.Find(New Object() {drCat("PageId"), drCat("ModuleId")})

                If drPage IsNot Nothing AndAlso SecurityManager.CurrentUserHasRequiredPagePermissions(CType(drPage("ModuleId"), String), CType(drPage("PageId"), Integer)) Then
                    categoryInfo.NavigateUrl = CreatePageUrlController(controller, drPage)
                End If

            End If

            If Not IsDBNull(drCat("Icon")) AndAlso Not String.IsNullOrEmpty(CStr(drCat("Icon"))) Then
                categoryInfo.ImageUrl = Global.SolneZa.SDK.Web.Theme.GetThemeFileUrl(String.Format("Images/{0}", drCat("Icon")))
            End If

            ' Categories without a parent go to the top level. Others are appended under their
            ' parent and are visible only when that parent has no link of its own.
            If IsDBNull(drCat("ParentCategoryId")) Then
                navigation.Add(categoryInfo)
            Else
                Dim parentCategoryInfo As NavigationItem = FindByValue(navigation, String.Concat(CStr(drCat("ParentCategoryId")), "_", CStr(drCat("ParentModuleId"))))

                If Not String.IsNullOrEmpty(parentCategoryInfo.Id) Then
                    parentCategoryInfo.Items.Add(categoryInfo)
                    categoryInfo.Visible = String.IsNullOrEmpty(parentCategoryInfo.NavigateUrl)
                End If
            End If

        Next

        Dim drPages As DataRow = Nothing

        Dim pageSelectInfo As SelectInfo = Nothing
        Dim permissionList As WhereList = New WhereList()
        Dim pageOrder As OrderList = New OrderList()

        ' Role pages are loaded once per role and cached. The query selects distinct rows from the
        ' three listed tables, ordered starting with SortOrder.
        Dim rolePagesTable As DataTable = CType(Cache.GetFromCache(pagesTableCacheKey), DataTable)

        If rolePagesTable Is Nothing Then

            Dim pageColumns As ColumnList = Global.SolneZa.SDK.Misc.Database.GetSelectColumnsFromArray("PageId".Split(","c))

            pageSelectInfo.Distinct = True

            permissionList.Add("RoleId", ColumnOperator.Equal, "")
            permissionList.Add("", ColumnOperator.Equal, "")
            permissionList.Add("", ColumnOperator.Equal, "")
            permissionList.Add("", 1)
            permissionList.Add("", 1)

            pageOrder.Add("SortOrder", OrderDirection.Ascending)
            pageOrder.Add("", OrderDirection.Ascending)
            pageOrder.Add("", OrderDirection.Ascending)

            Dim pageTables As TableList = New TableList From {
                    "SitePageModules",
                    "SitePages",
                    "TranslatedPagesWithCategories"
                }

            rolePagesTable = databaseProvider.TableSelect(pageSelectInfo, pageColumns, pageTables, permissionList, pageOrder)

            Cache.StoreToCache(pagesTableCacheKey, rolePagesTable)

        End If

        If rolePagesTable IsNot Nothing AndAlso rolePagesTable.Rows.Count > 0 Then

            For Each rolePage As DataRow In rolePagesTable.Rows

                ' Each role page is rechecked against the current user's page permissions before
                ' it is placed in the tree.
                If SecurityManager.UserHasRequiredPagePermissions(Global.SolneZa.SDK.Session.GetCurrentUser(), CStr(rolePage("ModuleId")), CType(rolePage("PageId"), Integer), True) Then

                    ' The page's category is looked up by its Value key. When it is absent, it is
                    ' created here from the role page's category columns.
                    Dim pageCategory As NavigationItem = FindByValue(navigation, String.Concat(CStr(rolePage("CategoryId")), "_", CStr(rolePage("CategoryModuleId"))))

                    If String.IsNullOrEmpty(pageCategory.Id) Then ' Category missing
                        pageCategory = New NavigationItem(String.Format("{0}_{1}", rolePage("CategoryModuleId"), rolePage("CategoryId")), CStr(rolePage("CategoryName")))

                        pageCategory.Value = String.Format("{0}_{1}", CStr(rolePage("CategoryId")), CStr(rolePage("CategoryModuleId")))

                        Dim category = languagePageCategories.FindByKey(CultureInfo.CurrentCulture.Name, rolePage("CategoryModuleId"), rolePage("CategoryId"))

                        If category IsNot Nothing Then
                            pageCategory.Text = (CType(category, LanguagePageCategory)).Name
                        End If

                        ' A created category with known parent columns is inserted first under
                        ' that parent; with no parent columns it goes to the top level.
                        If Not IsDBNull(rolePage("ParentCategoryId")) And Not IsDBNull(rolePage("ParentModuleId")) Then
                            Dim parentCategory As NavigationItem = FindByValue(navigation, String.Concat(CStr(rolePage("ParentCategoryId")), "_", CStr(rolePage("ParentModuleId"))))

                            If Not String.IsNullOrEmpty(parentCategory.Id) Then
                                parentCategory.Items.Insert(0, pageCategory)
                                pageCategory.Visible = String.IsNullOrEmpty(parentCategory.NavigateUrl)
                            Else
                                ' The cached category table is shared, and its DefaultView filter
                                ' is changed in place. The lock keeps concurrent requests from
                                ' overwriting each other's filter, and the filter is cleared
                                ' before the lock is released.
                                SyncLock categoriesTable
                                    'Find parent category
                                    categoriesTable.DefaultView.RowFilter = "ParentCategoryId = " & CStr(rolePage("ParentCategoryId")) &
                                                                            " AND ParentModuleId = '" & EscapeFilterValue(CStr(rolePage("ParentModuleId"))) & "'"

                                    ' When a matching row exists, a new top-level parent entry is
                                    ' created from it, and the category becomes that parent's
                                    ' first child; otherwise the category is not attached to the
                                    ' tree.
                                    If categoriesTable.DefaultView.Count > 0 Then
                                        parentCategory = New NavigationItem(String.Format("{0}_{1}", categoriesTable.DefaultView(0)("ParentModuleId"), categoriesTable.DefaultView(0)("ParentCategoryId")), categoriesTable.DefaultView(0)("DisplayName").ToString)

                                        parentCategory.Value = String.Concat(categoriesTable.DefaultView(0)("ParentCategoryId").ToString, "_", categoriesTable.DefaultView(0)("ParentModuleId").ToString)

                                        navigation.Add(parentCategory)
                                        parentCategory.Items.Insert(0, pageCategory)
                                        pageCategory.Visible = String.IsNullOrEmpty(parentCategory.NavigateUrl)
                                    End If

                                    categoriesTable.DefaultView.RowFilter = String.Empty
                                End SyncLock
                            End If
                        Else
                            navigation.Add(pageCategory)
                        End If

                        pageCategory.IsCategory = True

                    End If

                    ' The page entry's URL comes from CreatePageUrlController. Its title is
                    ' replaced by the current culture's translation when one exists.
                    Dim pageInfo As New NavigationItem(String.Format("{0}_{1}", rolePage("ModuleId"), rolePage("PageId")), rolePage("PageName").ToString, CreatePageUrlController(controller, rolePage))

                    Dim pageTranslation = languagePages.FindByKey(CultureInfo.CurrentCulture.Name, rolePage("ModuleId"), rolePage("PageId"))

                    If pageTranslation IsNot Nothing Then
                        pageInfo.Text = (CType(pageTranslation, LanguagePage)).Title
                    End If

                    ' The icon is taken from the site map row for the same page and module, not
                    ' from the role page row.
                    drPages = siteMapTable.Rows.Find(New Object() {rolePage("PageId"), rolePage("ModuleId")})

                    If drPages IsNot Nothing Then
                        If (Not IsDBNull(drPages("Icon"))) AndAlso Not String.IsNullOrEmpty(CStr(drPages("Icon"))) Then
                            pageInfo.ImageUrl = Global.SolneZa.SDK.Web.Theme.GetThemeFileUrl(String.Format("Images/{0}", drPages("Icon")))
                        End If
                    End If

                    ' For plain users, the entries with Id "GameServices" and "VoiceServices" are
                    ' kept only with ViewHiddenPages, or when the user has at least one matching
                    ' game, voice or TeamSpeak service.
                    Dim addToNav As Boolean = True
                    If Session.IsAuthenticated() Then
                        If Session.GetCurrentUser().UserType = UserType.User Then
                            If pageInfo.Id = "GameServices" Then
                                If SecurityManager.CurrentUserHasPermission(StandardPermission.ViewHiddenPages) Then
                                    addToNav = True
                                Else
                                    addToNav = Global.SolneZa.GameHosting.SDK.Objects.Service.GetGameServices(String.Empty).Count > 0
                                End If
                            End If

                            If pageInfo.Id = "VoiceServices" Then
                                If SecurityManager.CurrentUserHasPermission(StandardPermission.ViewHiddenPages) Then
                                    addToNav = True
                                Else
                                    addToNav = ((Global.SolneZa.GameHosting.SDK.Objects.Service.GetVoiceServices(String.Empty).Count > 0) OrElse (Global.SolneZa.GameHosting.SDK.Objects.TeamSpeakService.GetTeamSpeakServices().Count > 0))
                                End If
                            End If
                        End If
                    End If

                    ' Pages under a category that has its own link are added hidden.
                    If addToNav Then
                        ' Add page to category
                        pageCategory.Items.Add(pageInfo)
                        pageInfo.Visible = String.IsNullOrEmpty(pageCategory.NavigateUrl)
                        pageInfo.IsCategory = False
                    End If


                    ' Marks the category current when this page is the one the controller is
                    ' serving.
                    If (controller.ModuleId = CStr(rolePage("ModuleId"))) And (controller.PageId = CType(rolePage("PageId"), Integer)) Then pageCategory.CurrentCategory = True

                End If

            Next

        End If

        ' The settings group always ends with the email notifications and logout entries. The
        ' profile and security entries each need their own permission or Administrator.
        Dim accountSettings = New NavigationItem("My Settings", Session.GetCurrentUser().UserName, String.Empty, "Index", "Home") With {
                .IsCategory = True
            }

        If SecurityManager.CurrentUserHasPermission(StandardPermission.EditOwnProfile) Or
               SecurityManager.CurrentUserHasPermission(StandardPermission.Administrator) Then
            accountSettings.Items.Add(New NavigationItem("MyProfile", Global.SolneZa.SDK.Web.Resources.UI.MasterPage.MyProfile, controller.Url.Action("Index", "Home"), "Index", "Home"))
        End If

        If SecurityManager.CurrentUserHasPermission(StandardPermission.ChangePassword) Or
           SecurityManager.CurrentUserHasPermission(StandardPermission.Administrator) Then
            accountSettings.Items.Add(New NavigationItem("AccountSecurity", Global.SolneZa.SDK.Web.Resources.UI.MasterPage.AccountSecurity, controller.Url.Action("Index", "Security"), "Index", "Dashboard"))
        End If

        accountSettings.Items.Add(New NavigationItem("EmailNotifications", Global.SolneZa.SDK.Web.Resources.UI.MasterPage.EmailNotifications, controller.Url.Action("EmailNotifications", "Home"), "EmailNotifications", "Home"))

        accountSettings.Items.Add(New NavigationItem("LogOut", Resources.Site.LogOut, "account/logout"))

        navigation.Add(accountSettings)

        ' Runs backwards from the last entry down to index 1, so Home at index 0 is never pruned
        ' and removals don't shift entries still to be visited. Nothing is passed as the parent so
        ' that top-level entries are removed from navigation directly.
        For i As Integer = navigation.Count - 1 To 1 Step -1
            RemoveLeafsFromNavigation(navigation, navigation(i), Nothing)
        Next

        Return navigation
    End Function

    ''' <summary>
    ''' Prunes bottom-up: children are handled first, backwards so removals don't disturb the loop.
    ''' An item without a link is then removed when it has no visible child, and a linked category
    ''' is removed when no link remains anywhere below it.
    ''' </summary>
    Private Sub RemoveLeafsFromNavigation(navigation As List(Of NavigationItem), item As NavigationItem, parent As NavigationItem)

        For j As Integer = item.Items.Count - 1 To 0 Step -1
            RemoveLeafsFromNavigation(navigation, item.Items(j), item)
        Next

        If String.IsNullOrEmpty(item.NavigateUrl) Then
            If GetVisibleItemsCount(item) = 0 Then
                RemoveFromParent(navigation, item, parent)
            End If
        ElseIf Not String.IsNullOrEmpty(item.NavigateUrl) And item.IsCategory Then
            If GetVisibleLeafsCount(item) = 0 Then
                RemoveFromParent(navigation, item, parent)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty parent Id means the item sits at the top level, so it is removed from navigation;
    ''' otherwise it is removed from its parent's children.
    ''' </summary>
    Private Sub RemoveFromParent(navigation As List(Of NavigationItem), item As NavigationItem, parent As NavigationItem)
        If String.IsNullOrEmpty(parent.Id) Then
            navigation.Remove(item)
        Else
            parent.Items.Remove(item)
        End If
    End Sub

    ''' <summary>
    ''' Counts only direct children with Visible set; grandchildren are not considered.
    ''' </summary>
    Private Function GetVisibleItemsCount(item As NavigationItem) As Int32
        Dim count As Int32 = 0

        For i As Integer = item.Items.Count - 1 To 0 Step -1
            If item.Items(i).Visible = True Then
                count += 1
            End If
        Next

        Return count
    End Function

    ''' <summary>
    ''' Counts descendants that have a link, descending only into children without one, so a linked
    ''' child counts once whatever lies under it. Visible is not consulted here.
    ''' </summary>
    Private Function GetVisibleLeafsCount(item As NavigationItem) As Int32
        Dim count As Int32 = 0

        For i As Integer = item.Items.Count - 1 To 0 Step -1
            ' Is Link
            If Not String.IsNullOrEmpty(item.Items(i).NavigateUrl) Then
                count += 1
            Else
                count += GetVisibleLeafsCount(item.Items(i))
            End If
        Next

        Return count
    End Function

    ''' <summary>
    ''' Builds the breadcrumb from the current page upward. Each step adds the current row's page,
    ''' then moves to the parent given by a ParentUrlHandler or by the ParentPageId/ParentModuleId
    ''' columns. The list runs from the current page first to the root last, and Index is the
    ''' position in that order.
    ''' </summary>
    Public Function GetBreadCrumb(currentController As Controllers.BaseController) As List(Of BreadCrumbItem)

        Dim breadCrumb As New List(Of BreadCrumbItem)

        Dim siteMapTable = Utility.GetSiteMap()

        Dim languagePages = LanguagePage.GetSiteMap()

        ' A page missing from the site map yields an empty breadcrumb.
        Dim pageInfo As DataRow = siteMapTable.Rows.Find(New Object() {currentController.PageId, currentController.ModuleId})

        If pageInfo Is Nothing Then
            Return New List(Of BreadCrumbItem)
        End If

        Dim currentRow = pageInfo

        ' forceParentHome lets Admin page 1 be appended once as the final crumb when the chain
        ' ends. It starts true when Admin page 1 is itself the current page, so it isn't added
        ' twice.
        Dim forceParentHome As Boolean = False
        Dim forcedInfo As Global.SolneZa.Interfaces.Web.PageManager.ParentPageInfo = Nothing
        forcedInfo.BreadCrumbUrl = String.Empty
        Dim dontResetForcedInfo As Boolean = False

        If currentController.PageId = 1 And currentController.ModuleId = "Admin" Then
            forceParentHome = True
        End If

        Do
            Dim pageTitle As String = CType(currentRow("DisplayName"), String)

            Dim pageTranslation = languagePages.FindByKey(CultureInfo.CurrentCulture.Name, currentRow("ModuleId"), currentRow("PageId"))

            If pageTranslation IsNot Nothing Then
                pageTitle = CType(pageTranslation, LanguagePage).Title
            End If

            pageTitle = currentController.ReplaceValues(pageTitle)

            Dim redirectToRoute As String = String.Empty

            If Not IsDBNull(currentRow("RedirectToRoute")) Then
                redirectToRoute = CType(currentRow("RedirectToRoute"), String)
            End If

            Dim pageModuleId As String = CType(currentRow("ModuleId"), String)
            Dim pageId As Integer = CType(currentRow("PageId"), Integer)

            Dim customAction As String = String.Empty
            Dim customController As String = String.Empty

            If (Not IsDBNull(currentRow("CustomAction"))) Then
                customAction = CType(currentRow("CustomAction"), String)
            End If

            If (Not IsDBNull(currentRow("CustomController"))) Then
                customController = CType(currentRow("CustomController"), String)
            End If

            Dim pageUrl As String

            ' A URL supplied by a parent handler replaces the generated one for the parent step it
            ' points to. dontResetForcedInfo is true only on the step right after the handler ran.
            If dontResetForcedInfo AndAlso Not String.IsNullOrEmpty(forcedInfo.BreadCrumbUrl) Then
                pageUrl = currentController.Url.Content(currentController.ReplaceValues(forcedInfo.BreadCrumbUrl))
            Else
                pageUrl = currentController.Url.Content(currentController.ReplaceValues(CreatePageUrlController(currentController, currentRow)))
            End If

            ' The crumb Id has the form "page{Module}_{PageId}", for example "pageAdmin_5".
            breadCrumb.Add(New BreadCrumbItem(breadCrumb.Count, String.Format("page{0}_{1}", pageModuleId, pageId), pageTitle, pageUrl, customAction, customController))

            ' ParentUrlHandler names a type loaded by name, so an unknown name throws. It is
            ' created through its parameterless constructor and cast to PageManager, and its
            ' GetParentPage result picks the next row. An empty parent module or a non-positive
            ' parent id ends the chain.
            If Not IsDBNull(currentRow("ParentUrlHandler")) AndAlso (Not String.IsNullOrEmpty(CStr(currentRow("ParentUrlHandler")))) Then

                forcedInfo = CType(Activator.CreateInstance(Type.GetType(CStr(currentRow("ParentUrlHandler")), True)), Global.SolneZa.Interfaces.Web.PageManager).GetParentPage(pageModuleId, pageId)
                ' Add parent for inner category
                If Not String.IsNullOrEmpty(forcedInfo.ParentModuleId) And forcedInfo.ParentPageId > 0 Then

                    currentRow = siteMapTable.Rows.Find(New Object() {forcedInfo.ParentPageId, forcedInfo.ParentModuleId})

                    dontResetForcedInfo = True
                Else
                    dontResetForcedInfo = False
                    currentRow = Nothing
                End If

            Else
                dontResetForcedInfo = False

                Dim parentPageId As Integer = 0
                Dim parentModuleId As String = String.Empty

                ' Without a handler, the next row comes from the parent columns; missing or empty
                ' values end the chain.
                If Not IsDBNull(currentRow("ParentPageId")) AndAlso Not IsDBNull(currentRow("ParentModuleId")) AndAlso Not String.IsNullOrEmpty(CStr(currentRow("ParentModuleId"))) Then
                    parentPageId = CType(currentRow("ParentPageId"), Integer)
                    parentModuleId = CType(currentRow("ParentModuleId"), String)

                    currentRow = siteMapTable.Rows.Find(New Object() {parentPageId, parentModuleId})
                Else
                    currentRow = Nothing
                End If
            End If

            ' The first time the chain ends, Admin page 1 is appended as the root crumb. If that
            ' row isn't in the site map, Find returns Nothing and the loop stops.
            If currentRow Is Nothing AndAlso forceParentHome = False Then
                currentRow = siteMapTable.Rows.Find(New Object() {1, "Admin"})
                forceParentHome = True
            End If

        Loop While currentRow IsNot Nothing

        Return breadCrumb

    End Function

End Class
