Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Web.Security
Imports System.Web.UI
Imports Telerik.Web.UI
Imports SolneZa.Helper
Imports SolneZa.Interfaces.Database
Imports SolneZa.Interfaces.Web
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Web.Resources
Imports SolneZa.SDK.Web.UI

Namespace UI
''' <summary>
''' Master page
''' </summary>
Public Class MasterPage
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' Guards the side bar, breadcrumb and page-title block in MasterPage_Load so that it runs at
    ''' most once for this master page instance, which ASP.NET creates anew for each request.
    ''' </summary>
    Private _breadCrumbsScriptsAdded As Boolean = False
    ''' <summary>
    ''' Created when the field is initialised, so it exists even when the side menu placeholder is
    ''' missing. MasterPage_Load configures it, LoadBreadCrumbs fills it, and WithEvents wires its
    ''' server-side ItemClick to RMenu_ItemClick.
    ''' </summary>
    Private WithEvents rMenu As New RadMenu()

    ''' <summary>
    ''' Reads the "mediaDetect" cookie as a JSON object. When its "breakpoints" array holds no value
    ''' equal to 0, the cookie is cleared for this request and expired in the browser. For example,
    ''' [1,2] expires the cookie while [0,2] keeps it. The whole block sits in a Try, so a missing
    ''' key in the cookie collection, bad JSON or a wrong shape never stops the page from
    ''' initialising.
    ''' </summary>
    Private Sub MasterPage_Init(sender As Object, e As EventArgs) Handles Me.Init
        Try
            Dim cookieValue = Utility.GetCookieValue("mediaDetect")
            If Not String.IsNullOrEmpty(cookieValue) Then
                Dim serializer As New JavaScriptSerializer()
                ' JavaScriptSerializer returns a Dictionary(Of String, Object) for a JSON object.
                ' A cookie holding a JSON array or a bare value makes this CType throw, and the
                ' empty Catch swallows it.
                Dim data As Dictionary(Of String, Object) = CType(serializer.DeserializeObject(cookieValue), Dictionary(Of String, Object))
                If data.ContainsKey("breakpoints") Then
                    ' JSON arrays come back from DeserializeObject as Object(), and JSON numbers
                    ' come back as numeric boxes, which is why each element goes through CInt
                    ' before the comparison with 0.
                    Dim breakpointsList = CType(data("breakpoints"), Object())
                    Dim isFound = False

                    For Each breakpoint In breakpointsList
                        ' The first 0 ends the search. A non-numeric element makes CInt throw,
                        ' which drops out to the ignoring Catch and leaves the cookie untouched.
                        If CInt(breakpoint) = 0 Then
                            'desktop
                            isFound = True
                            Exit For
                        End If
                    Next

                    If Not isFound Then
                        'expire the cookie
                        HttpContext.Current.Request.Cookies("mediaDetect").Value = String.Empty
                        ' A cookie sent back with an expiry date in the past tells the browser to
                        ' delete its copy.
                        HttpContext.Current.Response.Cookies.Add(New HttpCookie("mediaDetect", String.Empty) With {.Expires = DateTime.Now.AddDays(-1)})
                    End If
                End If
            End If
        Catch
            'ignore
        End Try
    End Sub

    ''' <summary>
    ''' Handles the Load event of the MasterPage control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub MasterPage_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Runs on every request, GET or postback. It re-adds the dynamic controls, places and
        ' configures rMenu, and registers the client scripts. Side bar, breadcrumbs and title are
        ' handled once, guarded by _breadCrumbsScriptsAdded. The image is optional: when the
        ' master has no "imgLogo" control the theme logo is simply not applied.
        Dim logo = CType(Me.FindControl("imgLogo"), Image)
        If Not logo Is Nothing Then
            logo.ImageUrl = SDK.Web.Theme.GetCustomLogoUrl()
        End If

        'find the scroll container and add the commandpanel
        Dim scrollContainer = CType(Utility.FindControlById(TCASDKID_MP_PlaceHolderScrollableContent), System.Web.UI.HtmlControls.HtmlControl)
        If Not scrollContainer Is Nothing Then
            ' The lookup stops a second command panel from being added when one with this ID
            ' already sits inside the container.
            If scrollContainer.FindControl(TCASDKID_MP_ctlCommandPanel) Is Nothing Then
                Dim obj = Me.Page.LoadControl(TCASDKPATH_MP_CommandPanel)
                ' The fixed ID keeps the control's naming path the same from request to request,
                ' so its view state and postback data line up again after a postback.
                obj.ID = TCASDKID_MP_ctlCommandPanel
                scrollContainer.Controls.Add(obj)
            End If
        End If

        'add the footer control
        If Me.FindControl(TCASDKID_MP_ctlFooter) Is Nothing Then
            Dim footerContainer = CType(Utility.FindControlById(TCASDKID_MP_PlaceHolderFooter), System.Web.UI.HtmlControls.HtmlControl)
            If Not footerContainer Is Nothing Then
                Dim footerControl = Me.Page.LoadControl(TCASDKPATH_MP_FooterControl)
                footerControl.ID = TCASDKID_MP_ctlFooter
                footerContainer.Controls.Add(footerControl)
            End If
        End If

        ' Whether this placeholder exists decides two more things: LoadBreadCrumbs does nothing
        ' without it, and the page-title block further down runs only when it is absent.
        Dim placeholderSideMenu = CType(Utility.FindControlById(TCASDKID_MP_PlaceHolderSideMenu), Panel)
        If Not placeholderSideMenu Is Nothing Then
            ' When the placeholder is missing, rMenu is still configured below but never joins the
            ' control tree, so it does not render.
            rMenu.ID = TCASDKID_MP_rMCResponsive
            placeholderSideMenu.Controls.Add(rMenu)
        End If
        rMenu.EnableRoundedCorners = True
        rMenu.EnableShadows = True
        rMenu.EnableSelection = False
        ' The skin name reuses the menu ID constant. With EnableEmbeddedSkins off, Telerik emits
        ' no built-in skin stylesheet, so the theme must supply the CSS for this skin name.
        rMenu.Skin = TCASDKID_MP_rMCResponsive
        rMenu.EnableEmbeddedSkins = False
        rMenu.Width = System.Web.UI.WebControls.Unit.Percentage(100)

        ' The focus, blur, mouse and open/close client handlers are attached only when AJAX
        ' callbacks are enabled. The clicking and clicked handlers below are attached in both
        ' cases.
        If Utility.IsAjaxCallBackEnabled() Then
            rMenu.OnClientItemFocus = TCASDKJS_MP_OnClientItemFocus
            rMenu.OnClientItemBlur = TCASDKJS_MP_OnClientItemBlur
            rMenu.OnClientMouseOver = TCASDKJS_MP_OnClientItemFocus
            rMenu.OnClientMouseOut = TCASDKJS_MP_OnClientItemBlur
            rMenu.OnClientItemClosing = TCASDKJS_MP_OnClientItemClosing
            rMenu.OnClientItemOpening = TCASDKJS_MP_OnClientItemOpening
        End If
        rMenu.OnClientItemClicking = TCASDKJS_MP_OnClientItemClicking
        rMenu.OnClientItemClicked = TCASDKJS_MP_OnClientItemClicked

        ' Both the SDK page and a ScriptManager must be present. The breadcrumb and search scripts
        ' are registered on every request, postbacks included, because script references are not
        ' carried over from one request to the next.
        If Not Utility.Page Is Nothing AndAlso Not ScriptManager.GetCurrent(Page) Is Nothing Then
            ScriptManager.GetCurrent(Page).Scripts.Add(New ScriptReference(ResolveUrl(TCASDKPATH_MP_SearchProivderService)))
            ScriptManager.GetCurrent(Page).Scripts.Add(New ScriptReference(ResolveUrl(TCASDKPATH_MP_SetAutoCompleteSearchFocus)))
            ScriptManager.GetCurrent(Page).Scripts.Add(New ScriptReference(ResolveUrl(TCASDKPATH_MP_BreadCrumbIconComboBoxEvents)))
            ScriptManager.GetCurrent(Page).Scripts.Add(New ScriptReference(ResolveUrl(TCASDKPATH_MP_BreadCrumbIconComboBoxTitle)))
            ScriptManager.GetCurrent(Page).Scripts.Add(New ScriptReference(ResolveUrl(TCASDKPATH_MP_BreadCrumbComboBoxEvents)))
            ScriptManager.GetCurrent(Page).Scripts.Add(New ScriptReference(ResolveUrl(TCASDKPATH_MP_BreadCrumbComboBoxKeyDown)))
        End If

        ' The flag keeps this block to a single run per page instance. Utility.Page must also be
        ' set, since the side bar, breadcrumbs and title all read from it.
        If Not _breadCrumbsScriptsAdded And Not Utility.Page Is Nothing Then
            ' The side bar is built only on the first GET. On postbacks LoadSideBar is not called
            ' again from here.
            If Not Me.IsPostBack Then
                LoadSideBar()
            End If

            ' Breadcrumbs are loaded on every request: LoadBreadCrumbs builds menu items on the
            ' first GET and re-creates the search boxes inside the existing items on postbacks.
            LoadBreadCrumbs(Utility.Page.LoadBreadCrumbItems())

            _breadCrumbsScriptsAdded = True

            'page heading
            'get the current page heading in the site map
            If placeholderSideMenu Is Nothing Then
                Dim siteMap = Utility.GetSiteMap()

                Dim p = Utility.Page
                Dim row As System.Data.DataRow = Nothing

                'get the page row
                Try
                    ' Rows.Find needs the site map's primary key to match these two values, page
                    ' id then module id. Any exception here is taken as a stale cached table.
                    row = siteMap.Rows.Find(New Object() {p.PageId, p.ModuleId})
                Catch
                    ' site map is out of sync
                    SDK.Cache.StoreToCache(TCASDKKEY_MP_SiteMapDataTable, Nothing)
                    siteMap = Utility.GetSiteMap()
                    row = siteMap.Rows.Find(New Object() {p.PageId, p.ModuleId})
                End Try

                If Not row Is Nothing Then
                    ' The site-map heading is the default. A language page stored for the current
                    ' culture name, module id and page id replaces it.
                    Dim newTitle = CStr(row(TCASDKCOLUMN_Pages_Heading))

                    'check if there is a language specific title
                    Dim multiLangPage = DirectCast(LanguagePage.GetSiteMap.FindByKey(New Object() {System.Globalization.CultureInfo.CurrentCulture.Name, p.ModuleId, p.PageId}), LanguagePage)
                    If Not multiLangPage Is Nothing Then
                        newTitle = multiLangPage.Title
                    End If

                    ' Tokens in the heading are replaced before the heading is used as a title.
                    newTitle = Utility.ReplaceValues(newTitle)

                    ' The title format takes two arguments: the theme's custom title first and the
                    ' resolved heading second.
                    Me.Page.Title = String.Format(TCASDKLANG_MP_PageTitle, Theme.GetCustomTitle(), newTitle)

                    ' The final heading is also kept in PageLoadVariables under this key, so other
                    ' code in the same request can read it.
                    Utility.PageLoadVariables(TCASDKLANG_versionNumber) = newTitle
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handles the PreRender event of the MasterPage control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub MasterPage_PreRender(ByVal sender As Object, e As EventArgs) Handles Me.PreRender

        ' Only on the first GET. The footer placeholder is hidden when the footer control reports
        ' a page count of 0 and full screen mode is on. A count of 0 outside full screen keeps it
        ' visible, and any count above 0 keeps it visible in either mode.
        If Not Me.IsPostBack Then
            'hide the breadcrumbs if there are no items and if not in full screen mode
            Dim breadCrumbs = Me.FindControl(TCASDKID_MP_ctlFooter)
            Dim phBreadCrumbs As System.Web.UI.HtmlControls.HtmlControl = CType(Me.FindControl(TCASDKID_MP_PlaceHolderFooter), System.Web.UI.HtmlControls.HtmlControl)
            If Not breadCrumbs Is Nothing AndAlso Not phBreadCrumbs Is Nothing Then
                ' The page-count method is called by name through reflection, so renaming it on
                ' the control only fails at run time. CInt turns the boxed result into the number
                ' compared with 0.
                Dim pageCount As Integer = CInt(Reflector.CallMethod(breadCrumbs, TCASDKFUNC_MP_BreadCrumb_PageCount, Nothing))
                phBreadCrumbs.Visible = pageCount > 0 OrElse (Not Theme.IsFullScreenMode())
            End If
        End If

        ' Visibility follows the theme setting on every request, postbacks included, because it is
        ' set at PreRender rather than only when the side bar is built.
        Dim sideBar As RadPanelBar = CType(Utility.FindControlById(TCASDKID_MP_RadPanelSideBar), RadPanelBar)
        If Not sideBar Is Nothing Then
            sideBar.Visible = Theme.IsSideBarEnabled()
        End If

        If Not sideBar Is Nothing Then
            ' pull out the extra links
            Dim extraLinksItem = sideBar.FindItemByValue(TCASDKID_MP_ExtraLinks)
            If Not extraLinksItem Is Nothing Then
                For i = extraLinksItem.Items.Count - 1 To 0 Step -1
                    extraLinksItem.Items.RemoveAt(i)
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the side bar.
    ''' </summary>
    Private Sub LoadSideBar()
        ' Builds the side bar from the profile group, the category table and the role's page list,
        ' then hides empty branches and expands items. Nothing happens unless the panel bar
        ' exists, a page with a database connection is present and the session is authenticated.
        ' The MVC flag is read once here and used for URL rewriting at the end.
        Dim isMvcTheme As Boolean = Theme.SelectedThemeIsMVC()

        Dim sideBar As RadPanelBar = CType(Utility.FindControlById(TCASDKID_MP_RadPanelSideBar), RadPanelBar)
        If Not sideBar Is Nothing AndAlso Not Utility.Page Is Nothing AndAlso Not Utility.Page.DatabaseConnection Is Nothing AndAlso SDK.Session.IsAuthenticated() Then

            ' The category table is cached under one key for everyone. The page table key gets the
            ' role id appended, so each role caches its own rows; role 3, for example, uses the
            ' base key followed by "3". Permissions are still checked row by row later.
            Dim categoryDataTableCacheKey As String = TCASDKKEY_MP_LanguagePageCategoryDataTable
            Dim moduleDataTableCacheKey As String = TCASDKKEY_MP_ModulePageDataTable & SDK.Session.GetCurrentUser().RoleId
            Dim siteMap = Utility.GetSiteMap()
            Dim languagePagesObjectList = LanguagePage.GetSiteMap

            ' The profile group and its MyProfile, ChangePassword and EmailNotifications children
            ' must already exist in the panel bar before this runs. These lookups are used without
            ' a null check.
            Dim elem As RadPanelItem = sideBar.Items.FindItemByValue(TCASDKJS_MP_MyProfile).Items.FindItemByValue("MyProfile")
            ' Turns the item's existing image path into the current theme's version of that file.
            elem.ImageUrl = Theme.GetThemeFileUrl(elem.ImageUrl)
            elem.Text = Resources.UI.MasterPage.MyProfile
            ' The item shows when the user has EditOwnProfile or is an Administrator. Or evaluates
            ' both permission checks.
            elem.Visible = SecurityManager.CurrentUserHasPermission(StandardPermission.EditOwnProfile) Or SecurityManager.CurrentUserHasPermission(StandardPermission.Administrator)
            elem = Nothing

            '*************************************************
            ' Add account security
            '*************************************************
            elem = sideBar.Items.FindItemByValue(TCASDKJS_MP_MyProfile).Items.FindItemByValue("ChangePassword")
            elem.ImageUrl = Theme.GetThemeFileUrl(elem.ImageUrl)
            elem.Text = Resources.UI.MasterPage.AccountSecurity
            ' Same rule as the profile item, using the ChangePassword permission.
            elem.Visible = SecurityManager.CurrentUserHasPermission(StandardPermission.ChangePassword) Or SecurityManager.CurrentUserHasPermission(StandardPermission.Administrator)
            elem = Nothing
            '*************************************************

            '*************************************************
            ' Add email notifications
            '*************************************************
            elem = sideBar.Items.FindItemByValue(TCASDKJS_MP_MyProfile).Items.FindItemByValue("EmailNotifications")
            elem.ImageUrl = Theme.GetThemeFileUrl(elem.ImageUrl)
            elem.Text = Resources.UI.MasterPage.EmailNotifications
            ' Any failure in the mailbox lookup is swallowed. The email item then keeps its plain
            ' resource text, and no mail window is opened.
            Try
                Dim forwardOption = SDK.Utility.GetDatabaseValue(TCASDKColumn_Users_ForwardOption, TCASDKCOLUMN_Users_UserId)
                ' When the user's forward option equals the True constant (case ignored), the
                ' unread count is skipped and stays 0, so no count is appended to the text.
                Dim hasForwardingOptions = Not String.IsNullOrEmpty(forwardOption) AndAlso forwardOption.Equals(TCASDKLANG_True, StringComparison.InvariantCultureIgnoreCase)
                If Not Theme.SelectedThemeIsMVC Then
                    Dim selectUnreadSql = "select count(*) from usersmailbox WHERE userid={0} and readdate is null"
                    Dim selectQueryUserMessage = "select m.messageid, m.subject from usersmailbox us, mailbox m WHERE m.messageid = us.messageid AND us.userid={0}"

                    ' On the first GET with a message already selected, both queries exclude that
                    ' message. The doubled braces survive this first Format as {0}, which the user
                    ' id fills in later. For example, with message 42 selected and user 7, the
                    ' filter ends as "userid=7 ... messageid <> 42".
                    If Not IsPostBack AndAlso Not UserMessage.GetSelectedMessage() Is Nothing Then
                        selectQueryUserMessage = String.Format("select m.messageid, m.subject, m.recipientids, m.subject from usersmailbox us, mailbox m WHERE m.messageid = us.messageid AND us.userid={{0}} AND m.messageid <> {0}", UserMessage.GetSelectedMessage().MessageId)
                        selectUnreadSql = String.Format("select count(*) from usersmailbox WHERE userid={{0}} and messageid <> {0} ANd readdate is null", UserMessage.GetSelectedMessage().MessageId)
                    End If

                    Dim dtUserMessage As System.Data.DataTable = Utility.Page.DatabaseConnection.Execute(String.Format(selectQueryUserMessage, SDK.Session.GetCurrentUser.UserId))
                    Dim unreadMessagesCount As Integer = 0
                    If Not hasForwardingOptions Then
                        ' The count query returns a single row with a single column, and CInt
                        ' converts that value.
                        unreadMessagesCount = CInt(Utility.Page.DatabaseConnection.Execute(String.Format(selectUnreadSql, SDK.Session.GetCurrentUser.UserId)).Rows(0).Item(0))
                    End If

                    If unreadMessagesCount > 0 Then
                        ' For example, three unread messages turn the item text T into "T (3)".
                        elem.Text = String.Format("{0} ({1})", elem.Text, unreadMessagesCount)
                    End If

                    ' Only on the first GET: the first returned message gets a modal 800x600
                    ' window, plus a startup script that opens it. Exit For ensures at most one
                    ' window and one script, which matters because the window ID and the script
                    ' key are both fixed.
                    If Not IsPostBack Then
                        For Each rowData As System.Data.DataRow In dtUserMessage.Rows

                            Dim viewMailWindow As New RadWindow()
                            viewMailWindow.ID = TCASDKID_MP_ctlMailbox
                            viewMailWindow.Width = System.Web.UI.WebControls.Unit.Pixel(800)
                            viewMailWindow.Height = System.Web.UI.WebControls.Unit.Pixel(600)
                            viewMailWindow.KeepInScreenBounds = True
                            viewMailWindow.Modal = True
                            viewMailWindow.Title = CStr(rowData("subject"))
                            viewMailWindow.ReloadOnShow = True
                            viewMailWindow.Behaviors = WindowBehaviors.Resize Or WindowBehaviors.Close Or WindowBehaviors.Maximize
                            viewMailWindow.VisibleStatusbar = False
                            Utility.Page.DefaultWindowManager.Windows.Add(viewMailWindow)
                            Dim baseUrl As String = ResolveUrl(TCASDKPATH_MP_ViewMailUserMessage)
                            ' The viewer URL carries the message id from the row, plus a flag
                            ' telling the viewer it is shown inside the window.
                            Dim updatedUrl As String = String.Format("{0}?iFrameUserMessage=true&msgId={1}", baseUrl, rowData("messageid"))
                            DirectCast(Utility.Page, System.Web.UI.Page).ClientScript.RegisterStartupScript(Utility.Page.GetType(), TCASDKLANG_LoadMailBox, String.Format(TCASDKJS_MP_LoadMailBox, updatedUrl), True)

                            ' Load only the first message
                            Exit For
                        Next
                    End If
                End If
            Catch
                'ignore
            End Try

            elem = Nothing
            '*************************************************
            ' Get link categories
            '*************************************************
            Dim menuItemDataTable = CType(SDK.Cache.GetFromCache(categoryDataTableCacheKey), System.Data.DataTable)
            Dim languageCategoryObjectList = LanguagePageCategory.GetCategories()
            If menuItemDataTable Is Nothing Then
                Dim categoryOrderList As New OrderList
                categoryOrderList.Add(TCASDKCOLUMN_ModuleDataTable_ParentInternalName)
                categoryOrderList.Add(TCASDKCOLUMN_MP_CategoryOrdering)
                Dim categoryColumns As New ColumnList
                categoryColumns.Add(TCASDKCOLUMN_MP_AllColumns)
                menuItemDataTable = Utility.Page.DatabaseConnection.TableSelect(categoryColumns, New TableList(TCASDKTABLE_PageCategories), New WhereList(), categoryOrderList)
                SDK.Cache.StoreToCache(categoryDataTableCacheKey, menuItemDataTable)
            End If

            For Each categoryRow As System.Data.DataRow In menuItemDataTable.Rows
                Dim categoryItem As New RadPanelItem(CStr(categoryRow(TCASDKCOLUMN_Pages_Heading)))
                Dim categoryObject As LanguagePageCategory = Nothing
                ' FindByKey throwing InvalidOperationException is treated as a stale language
                ' cache. The cache is cleared, the list reloaded and the lookup retried once; a
                ' second failure is not caught.
                Try
                    categoryObject = DirectCast(languageCategoryObjectList.FindByKey(New Object() {System.Globalization.CultureInfo.CurrentCulture.Name, categoryRow(TCASDKCOLUMN_ModuleDataTable_ModuleName), categoryRow(TCASDKCOLUMN_ModuleDataTable_InternalName)}), LanguagePageCategory)
                Catch ex As InvalidOperationException
                    SDK.Cache.ClearCache(TCASDKKEY_MP_LanguageDataTable)
                    languageCategoryObjectList = LanguagePageCategory.GetCategories()
                    categoryObject = DirectCast(languageCategoryObjectList.FindByKey(New Object() {System.Globalization.CultureInfo.CurrentCulture.Name, categoryRow(TCASDKCOLUMN_ModuleDataTable_ModuleName), categoryRow(TCASDKCOLUMN_ModuleDataTable_InternalName)}), LanguagePageCategory)
                End Try

                If Not categoryObject Is Nothing Then
                    categoryItem.Text = categoryObject.Name
                End If

                ' The value is "InternalName,ModuleName", for example "reports,Sales". Later
                ' parent and category lookups find items by this comma-joined value.
                categoryItem.Value = CStr(categoryRow(TCASDKCOLUMN_ModuleDataTable_InternalName)) & "," & CStr(categoryRow(TCASDKCOLUMN_ModuleDataTable_ModuleName))
                ' PanelItemType marks category items True and page items False.
                ' RemoveNonVisibleItems reads this mark.
                categoryItem.Attributes(PanelItemType) = TCASDKLANG_True

                ' Link the category to its page if the user may see it
                If Not IsDBNull(categoryRow(TCASDKCOLUMN_ModuleDataTable_ModuleId)) AndAlso CInt(categoryRow(TCASDKCOLUMN_ModuleDataTable_ModuleId)) > 0 Then
                    Dim pageRow As System.Data.DataRow = siteMap.Rows.Find(New Object() {categoryRow(TCASDKCOLUMN_ModuleDataTable_ModuleId), categoryRow(TCASDKCOLUMN_ModuleDataTable_ModuleName)})
                    If Not pageRow Is Nothing Then
                        If SecurityManager.CurrentUserHasRequiredPagePermissions(CStr(pageRow(TCASDKCOLUMN_ModuleDataTable_ModuleName)), CInt(pageRow(TCASDKCOLUMN_ModuleDataTable_ModuleId))) Then
                            categoryItem.NavigateUrl = CStr(pageRow(TCASDKCOLUMN_ModuleDataTable_Location))
                        End If
                    End If
                End If

                If Not IsDBNull(categoryRow(TCASDKColumn_Pages_Image)) AndAlso Not String.IsNullOrEmpty(CStr(categoryRow(TCASDKColumn_Pages_Image))) Then
                    categoryItem.ImageUrl = Theme.GetThemeFileUrl(String.Format(TCASDKPATH_MP_PageImagePath, categoryRow(TCASDKColumn_Pages_Image)))
                End If

                ' A category with no parent goes to the top level. Otherwise it goes under the
                ' parent found by the parent internal name and parent module id, and it is visible
                ' only when that parent has no URL of its own.
                If IsDBNull(categoryRow(TCASDKCOLUMN_ModuleDataTable_ParentInternalName)) Then
                    sideBar.Items.Add(categoryItem)
                Else
                    Dim parentItem = sideBar.FindItemByValue(CStr(categoryRow(TCASDKCOLUMN_ModuleDataTable_ParentInternalName)) & "," & CStr(categoryRow(TCASDKCOLUMN_ModuleDataTable_ParentModuleId)))
                    If Not parentItem Is Nothing Then
                        parentItem.Items.Add(categoryItem)
                        categoryItem.Visible = String.IsNullOrEmpty(parentItem.NavigateUrl)
                    End If
                End If
            Next

            Dim pageSelectList As New SelectInfo
            Dim pageWhereList As New WhereList
            Dim pageOrderList As New OrderList
            ' The role-specific page list. When it is not cached, it is loaded with DISTINCT from
            ' the joined module, page and category tables, leaving out the system modules table
            ' and two filter values and keeping only rows that show on the menu. It is ordered by
            ' page ordering, then module ordering, then the page ordering column.
            Dim dt As System.Data.DataTable = CType(SDK.Cache.GetFromCache(moduleDataTableCacheKey), System.Data.DataTable)

            If dt Is Nothing Then

                ' The column list comes from a comma-separated constant, split into a string
                ' array.
                Dim columns = SDK.Misc.Database.GetSelectColumnsFromArray(TCASDKCOLUMN_MP_MenuItemDataTable.Split(",".ToCharArray()))
                pageSelectList.Distinct = True

                pageWhereList.Add(TCASDKTABLE_Pages_Tcasdk_Modules & "." & TCASDKCOLUMN_Modules_ModuleName, ColumnOperator.Different, TCASDKTABLENAME_MP_systemModulesTable)
                pageWhereList.Add(TCASDKCOLUMN_MP_MenuFilterColumn, ColumnOperator.Different, TCASDKVALUE_MP_MenuFilterValue1)
                pageWhereList.Add(TCASDKCOLUMN_MP_MenuFilterColumn, ColumnOperator.Different, TCASDKVALUE_MP_MenuFilterValue2)
                pageWhereList.Add(TCASDKTABLE_Pages & "." & TCASDKCOLUMN_Pages_ShowOnMenu, 1)
                pageWhereList.Add(TCASDKTABLE_Modules & "." & TCASDKCOLUMN_Modules_ShowOnMenu, 1)

                pageOrderList.Add(TCASDKTABLE_Pages & "." & TCASDKCOLUMN_Pages_Ordering, OrderDirection.Ascending)
                pageOrderList.Add(TCASDKTABLE_Modules & "." & TCASDKColumn_Modules_Ordering, OrderDirection.Ascending)
                pageOrderList.Add(TCASDKCOLUMN_MP_PageOrdering, OrderDirection.Ascending)

                Dim pageJoinTableList As New TableList
                pageJoinTableList.Add(TCASDKTABLE_Modules)
                pageJoinTableList.Add(TCASDKTABLE_Pages_Tcasdk_Modules)
                pageJoinTableList.Add(TCASDKTABLE_PageCategories)

                dt = Utility.Page.DatabaseConnection.TableSelect(pageSelectList, columns, pageJoinTableList, pageWhereList, pageOrderList)
                SDK.Cache.StoreToCache(moduleDataTableCacheKey, dt)
            End If

            ' Start building the menu
            Dim r, r1 As RadPanelItem

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                For Each row As System.Data.DataRow In dt.Rows
                    ' For the system-pages module with module id 76, the row is left out when
                    ' CBool of the user's last-activity value is False. And evaluates both
                    ' conditions.
                    If CStr(row(TCASDKCOLUMN_ModuleDataTable_ModuleName)) = TCASDKID_MP_systemPages And CInt(row(TCASDKCOLUMN_ModuleDataTable_ModuleId)) = 76 Then
                        Dim setButtonInDemo As Boolean =
                            Not CBool(SDK.Utility.GetDatabaseValue(TCASDKCOLUMN_Users_LastActivityDate, TCASDKCOLUMN_Users_UserId))
                        If setButtonInDemo Then
                            Continue For
                        End If

                    End If

                    ' Only rows whose page the current user may see get a menu entry. The category
                    ' item is looked up by "InternalName,ModuleIDValue" and is created only if the
                    ' earlier category loop did not already add it.
                    If SecurityManager.UserHasRequiredPagePermissions(SDK.Session.GetCurrentUser(),
                                                                      CStr(row(TCASDKCOLUMN_ModuleDataTable_ModuleName)),
                                                                      CInt(row(TCASDKCOLUMN_ModuleDataTable_ModuleId)), True) Then
                        ' Module has permission to be seen
                        r1 = sideBar.FindItemByValue(CStr(row(TCASDKCOLUMN_ModuleDataTable_InternalName)) & "," & CStr(row(TCASDKID_MP_ModuleIDValue)))

                        If r1 Is Nothing Then
                            ' The category text defaults to the row's Category column and is
                            ' replaced by the culture-specific category name when one exists.
                            r1 = New RadPanelItem(CStr(row(TCASDKCOLUMN_ModuleDataTable_Category)))
                            r1.Value = CStr(row(TCASDKCOLUMN_ModuleDataTable_InternalName)) & "," & CStr(row(TCASDKID_MP_ModuleIDValue))

                            Dim category = DirectCast(languageCategoryObjectList.FindByKey(New Object() {System.Globalization.CultureInfo.CurrentCulture.Name, row(TCASDKID_MP_ModuleIDValue), row(TCASDKCOLUMN_ModuleDataTable_InternalName)}), LanguagePageCategory)
                            If Not category Is Nothing Then
                                r1.Text = category.Name
                            End If

                            ' And evaluates both IsDBNull checks. A new category is inserted at
                            ' position 0 under its parent, so categories created in the order A
                            ' then B end up listed as B then A.
                            If Not IsDBNull(row(TCASDKCOLUMN_ModuleDataTable_ParentInternalName)) And Not IsDBNull(row(TCASDKCOLUMN_ModuleDataTable_ParentModuleId)) Then
                                Dim parentCategoryItem = sideBar.FindItemByValue(CStr(row(TCASDKCOLUMN_ModuleDataTable_ParentInternalName)) & "," & CStr(row(TCASDKCOLUMN_ModuleDataTable_ParentModuleId)))
                                If Not parentCategoryItem Is Nothing Then
                                    parentCategoryItem.Items.Insert(0, r1)
                                    r1.Visible = String.IsNullOrEmpty(parentCategoryItem.NavigateUrl)
                                Else
                                    ' The category table comes from the cache and may be shared by
                                    ' concurrent requests. Setting RowFilter changes its
                                    ' DefaultView, so the filter is applied and reset to empty
                                    ' while holding the lock on the table.
                                    SyncLock menuItemDataTable
                                        ' Category does not exist in the side bar. Search the category table for it
                                        menuItemDataTable.DefaultView.RowFilter = TCASDKCOLUMN_ModuleDataTable_InternalName & " = '" & CStr(row(TCASDKCOLUMN_ModuleDataTable_ParentInternalName)) & "' AND " & TCASDKCOLUMN_ModuleDataTable_ModuleId & " = '" & CStr(row(TCASDKCOLUMN_ModuleDataTable_ParentModuleId)) & "'"
                                        ' When the parent category is not yet in the bar, it is
                                        ' created at the top level from the first matching
                                        ' category row, with the usual "InternalName,ModuleName"
                                        ' value, and the new category is placed under it. With no
                                        ' match, the category item is never attached.
                                        If menuItemDataTable.DefaultView.Count > 0 Then
                                            ' Add the parent item then add the 1st level item
                                            parentCategoryItem = New RadPanelItem(menuItemDataTable.DefaultView(0)(TCASDKCOLUMN_Pages_Heading).ToString())
                                            parentCategoryItem.Value = menuItemDataTable.DefaultView(0)(TCASDKCOLUMN_ModuleDataTable_InternalName).ToString() & "," & menuItemDataTable.DefaultView(0)(TCASDKCOLUMN_ModuleDataTable_ModuleName).ToString()
                                            sideBar.Items.Add(parentCategoryItem)
                                            parentCategoryItem.Items.Insert(0, r1)
                                            r1.Visible = String.IsNullOrEmpty(parentCategoryItem.NavigateUrl)
                                        End If
                                        menuItemDataTable.DefaultView.RowFilter = String.Empty
                                    End SyncLock
                                End If
                            Else
                                sideBar.Items.Add(r1)
                            End If

                            ' Marks the category as a category, whether it was reused, placed
                            ' under a parent or added at the top level.
                            r1.Attributes(PanelItemType) = TCASDKLANG_True
                        End If

                        ' Create the page item
                        If Theme.SelectedThemeIsMVC() Then
                            ' OrElse binds looser than AndAlso, so the override URL is used when
                            ' the location is empty, or when the override is set and non-empty.
                            ' With an empty location and a DBNull override, ToString gives an
                            ' empty URL. The default CMS page name in the override is swapped for
                            ' the MVC default page.
                            If IsDBNull(row(TCASDKCOLUMN_ModuleDataTable_Location)) OrElse String.IsNullOrEmpty(CStr(row(TCASDKCOLUMN_ModuleDataTable_Location))) OrElse
                               Not IsDBNull(row(TCASDKCOLUMN_Pages_OverrideUrl)) AndAlso
                               Not String.IsNullOrEmpty(row(TCASDKCOLUMN_Pages_OverrideUrl).ToString) Then
                                r = New RadPanelItem(row(TCASDKCOLUMN_ModuleDataTable_Heading).ToString(),
                                                     row(TCASDKCOLUMN_Pages_OverrideUrl).ToString().Replace(TCASDKKEY_DefaultCMSPageName, TCASDKURL_MP_MvcDefaultPage))
                            Else
                                r = New RadPanelItem(row(TCASDKCOLUMN_ModuleDataTable_Heading).ToString(), row(TCASDKCOLUMN_ModuleDataTable_Location).ToString())
                            End If
                        Else
                            ' In non-MVC themes, a page with no location gets an item with an
                            ' empty URL.
                            If IsDBNull(row(TCASDKCOLUMN_ModuleDataTable_Location)) OrElse String.IsNullOrEmpty(CStr(row(TCASDKCOLUMN_ModuleDataTable_Location))) Then
                                r = New RadPanelItem(row(TCASDKCOLUMN_ModuleDataTable_Heading).ToString(), String.Empty)
                                r.Visible = False
                            Else
                                r = New RadPanelItem(row(TCASDKCOLUMN_ModuleDataTable_Heading).ToString(), row(TCASDKCOLUMN_ModuleDataTable_Location).ToString())
                            End If
                        End If

                        Dim pageSettingsObject As LanguagePage = Nothing
                        Try
                            ' Same stale-cache handling as for categories: on
                            ' InvalidOperationException the language cache is cleared and the
                            ' lookup retried once. The culture-specific title replaces the
                            ' heading.
                            pageSettingsObject = DirectCast(languagePagesObjectList.FindByKey(New Object() {System.Globalization.CultureInfo.CurrentCulture.Name, row.Item(TCASDKCOLUMN_ModuleDataTable_ModuleName), row.Item(TCASDKCOLUMN_ModuleDataTable_ModuleId)}), LanguagePage)
                        Catch ex As InvalidOperationException
                            SDK.Cache.ClearCache(TCASDKKEY_MP_LanguageDataTable)
                            languagePagesObjectList = LanguagePage.GetSiteMap
                            pageSettingsObject = DirectCast(languagePagesObjectList.FindByKey(New Object() {System.Globalization.CultureInfo.CurrentCulture.Name, row.Item(TCASDKCOLUMN_ModuleDataTable_ModuleName), row.Item(TCASDKCOLUMN_ModuleDataTable_ModuleId)}), LanguagePage)
                        End Try

                        If Not pageSettingsObject Is Nothing Then
                            r.Text = pageSettingsObject.Title
                        End If

                        Dim pageSettingsDataRow As System.Data.DataRow = Nothing
                        Try
                            ' The site map row is found by module id and module name. An
                            ' IndexOutOfRangeException clears the site map cache and retries once;
                            ' the row is used only for the page image.
                            pageSettingsDataRow = siteMap.Rows.Find(New Object() {row.Item(TCASDKCOLUMN_ModuleDataTable_ModuleId), row.Item(TCASDKCOLUMN_ModuleDataTable_ModuleName)})
                        Catch ex As IndexOutOfRangeException
                            SDK.Cache.ClearCache(TCASDKKEY_MP_SiteMapDataTable)
                            siteMap = Utility.GetSiteMap()
                            pageSettingsDataRow = siteMap.Rows.Find(New Object() {row.Item(TCASDKCOLUMN_ModuleDataTable_ModuleId), row.Item(TCASDKCOLUMN_ModuleDataTable_ModuleName)})
                        End Try

                        If Not pageSettingsDataRow Is Nothing AndAlso Not IsDBNull(pageSettingsDataRow.Item(TCASDKColumn_Pages_Image)) AndAlso Not String.IsNullOrEmpty(CStr(pageSettingsDataRow.Item(TCASDKColumn_Pages_Image))) Then
                            r.ImageUrl = Theme.GetThemeFileUrl(String.Format(TCASDKPATH_MP_PageImagePath, pageSettingsDataRow.Item(TCASDKColumn_Pages_Image)))
                        End If

                        r1.Items.Add(r)
                        ' A page item shows only when its category has no URL of its own; a
                        ' category that navigates hides its pages.
                        r.Visible = String.IsNullOrEmpty(r1.NavigateUrl)
                        r.Attributes(PanelItemType) = TCASDKLANG_False
                        ' For MVC themes, ".aspx" is stripped first, then each column or query
                        ' token is replaced by its MVC counterpart in the order listed. Each
                        ' Replace works on the previous result, so reordering them can change the
                        ' final URL.
                        If isMvcTheme Then
                            r.NavigateUrl = r.NavigateUrl.Replace(".aspx", String.Empty) _
                                                         .Replace(TCASDKCOLUMN_Pages_CommandPath, TCASDKURL_MP_MvcPagesCommandPath) _
                                                         .Replace(TCASDKCOLUMN_Modules_CommandPath, TCASDKURL_MP_MvcModulesCommandPath) _
                                                         .Replace(TCASDKCOLUMN_Modules_ModuleName, TCASDKURL_MP_MvcModuleName) _
                                                         .Replace(TCASDKQUERY_Module_ModuleId, TCASDKURL_MP_MvcModuleId) _
                                                         .Replace(TCASDKCOLUMN_Modules_InternalName, TCASDKURL_MP_MvcInternalName)
                        End If
                    End If
                Next

            End If

            ' if not postback, remove non-visible items
            If Not Me.IsPostBack Then
                ' Walks the top-level items from the last down to index 1, leaving item 0
                ' untouched. RemoveNonVisibleItems only sets Visible to False, so the item count
                ' stays the same during the loop.
                For i = sideBar.Items.Count - 1 To 1 Step -1 ' save the top level
                    RemoveNonVisibleItems(sideBar, sideBar.Items(i), Nothing)
                Next
            End If

            'expand the first visible menu item if admin
            If SDK.Session.GetCurrentUser().UserType = UserType.Admin Then
                For i = 1 To sideBar.Items.Count - 1
                    If sideBar.Items.Item(i).Visible Then
                        sideBar.Items.Item(i).Expanded = True
                    End If
                Next
            Else
                For i = 1 To sideBar.Items.Count - 1
                    If sideBar.Items.Item(i).Visible Then
                        sideBar.Items.Item(i).Expanded = True
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loop through each item, recursively go through items, delete it if all sub-items are deleted and delete parents that are empty
    ''' </summary>
    ''' <param name="sideBar">The side bar.</param>
    ''' <param name="item">The item.</param>
    ''' <param name="parentItem">The parent item.</param>
    Private Sub RemoveNonVisibleItems(sideBar As RadPanelBar, item As RadPanelItem, parentItem As RadPanelItem)
        ' Children are processed first, so each parent's visible-child count already reflects the
        ' children hidden below it. Items are hidden, never removed from the collection.
        For i = item.Items.Count - 1 To 0 Step -1
            RemoveNonVisibleItems(sideBar, item.Items(i), item)
        Next

        ' Rule one: an item with no URL, no visible children and a value other than the
        ' extra-links value is hidden. Rule two: a category (PanelItemType True) that has a URL
        ' but no descendant with a URL is hidden. And evaluates all three conditions of the second
        ' rule.
        If String.IsNullOrEmpty(item.NavigateUrl) AndAlso GetVisibleChildItemCount(item) = 0 AndAlso item.Value <> TCASDKCOLUMN_ModuleDataTable_ExtraLinks Then
            ' Item does not have a navigate url and has no visible children
            item.Visible = False
        ElseIf (Not String.IsNullOrEmpty(item.NavigateUrl)) And item.Attributes(PanelItemType) = TCASDKLANG_True And GetAllChildItemCount(item) = 0 Then
            ' Category navigates to a URL but has no child items with URLs
            item.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Gets the visible child item count.
    ''' </summary>
    ''' <param name="item">The item.</param>
    ''' <returns></returns>
    Private Function GetVisibleChildItemCount(ByVal item As RadPanelItem) As Integer
        ' Counts only direct children whose Visible is True. The loop direction does not change
        ' the count.
        Dim visibleChildItemCount As Integer = 0

        For i = item.Items.Count - 1 To 0 Step -1

            If item.Items(i).Visible Then
                visibleChildItemCount += 1
            End If

        Next

        Return visibleChildItemCount
    End Function

    ''' <summary>
    ''' Returns the number of child items with nav urls recursively
    ''' </summary>
    ''' <param name="item">The item.</param>
    ''' <returns>Returns the number of child items with nav urls recursively</returns>
    Private Function GetAllChildItemCount(ByVal item As RadPanelItem) As Integer
        ' A child with a URL counts as 1 and its own children are not searched. A child without a
        ' URL contributes the count from its own children instead. For example, A (URL) plus B (no
        ' URL, children C and D with URLs) gives 1 + 2 = 3. Visibility is ignored.
        Dim visibleChildItemCount As Integer = 0

        For i = item.Items.Count - 1 To 0 Step -1

            If Not String.IsNullOrEmpty(item.Items(i).NavigateUrl) Then
                visibleChildItemCount += 1
            Else
                visibleChildItemCount += GetAllChildItemCount(item.Items(i))
            End If

        Next

        Return visibleChildItemCount
    End Function

    ''' <summary>
    ''' Loads the bread crumbs.
    ''' </summary>
    ''' <param name="breadCrumbItems">The bread crumb items.</param>
    Private Sub LoadBreadCrumbs(breadCrumbItems As List(Of Page.BreadCrumbItem))
        ' Every failure below is swallowed, which can leave the menu partly built. Work is done
        ' only when the page has a database connection, the side menu placeholder exists and the
        ' session is authenticated.
        Try
            Dim freespace As Panel = CType(Utility.FindControlById(TCASDKID_MP_PlaceHolderSideMenu), Panel)
            If Not Utility.Page.DatabaseConnection Is Nothing AndAlso Not freespace Is Nothing AndAlso SDK.Session.IsAuthenticated() Then

                For Each node As Page.BreadCrumbItem In breadCrumbItems

                    ' On postbacks no items are added. The menu items are expected to come back
                    ' from the previous request, and only the run-time search controls inside them
                    ' are created again, because such controls are not kept between requests.
                    If Me.IsPostBack Then

                        If Not Theme.IsMobile() And Utility.IsAjaxCallBackEnabled() And Not String.IsNullOrEmpty(node.SearchProvider) Then

                            ' The item is found by its label text, so the first item with that
                            ' text is used. Its first child is the search holder that the
                            ' first-request branch adds before the results item.
                            Dim sideMenuItem = rMenu.FindItemByText(node.Label)

                            If sideMenuItem.Enabled And sideMenuItem.Items.Count > 0 Then

                                Dim parentComboBoxItem = sideMenuItem.Items(0)

                                Dim container As New BreadCrumbSearchItemContainer()
                                container.InstantiateIn(parentComboBoxItem)

                                ' The provider type comes from the node's type name. Type.GetType
                                ' with True throws when that name cannot be resolved, and the type
                                ' must have a parameterless constructor and implement
                                ' IPageSearchProvider.
                                Dim searchProvider = DirectCast(Activator.CreateInstance(System.Type.GetType(node.SearchProvider, True)), Page.IPageSearchProvider)
                                searchProvider.Initialize(parentComboBoxItem, New Page.PageSearchProviderInitiazeArgs(node.PageModuleId, node.PageId, container.cmbSearch, container.lnkMagnifier, sideMenuItem))
                            End If

                        End If

                    Else
                        ' A disabled separator goes before every node except the first. With three
                        ' nodes the menu reads: node, separator, node, separator, node.
                        If rMenu.Items.Count > 0 Then

                            Dim langSpaceItem As New RadMenuItem()
                            langSpaceItem.Enabled = False
                            langSpaceItem.Text = TCASDKLANG_LineBreakText
                            rMenu.Items.Add(langSpaceItem)
                        End If

                        Dim r1 As New RadMenuItem()
                        rMenu.Items.Add(r1)
                        ' The CSS class is built from the item's level and index, which are only
                        ' known once the item is in the menu. With separators in between, the
                        ' nodes sit at indexes 0, 2 and 4.
                        r1.Attributes(HTMLAttribute_class) = String.Format(TCASDKPATH_MP_CssClass, r1.Level, r1.Index)
                        ' Used by the client side API to load the setting from
                        r1.Attributes(TCASDKJS_MP_PageModuleKey) = node.PageModuleId
                        ' The client-side API reads these two attributes to find the node's page
                        ' module and page.
                        r1.Attributes(TCASDKJS_MP_PageModulePageKey) = CStr(node.PageId)

                        ' Heading
                        If String.IsNullOrEmpty(node.Url) Then
                            ' A heading node has no URL, does not post back, and uses a fixed
                            ' NavigateUrl. Its path and query come from the current request's raw
                            ' URL, made absolute with the request scheme, host and port.
                            r1.NavigateUrl = TCASDKFUNC_MP_ZeroLocationString
                            r1.Text = node.Label
                            r1.PostBack = False
                            Dim adjustedUrl As String = Me.Request.RawUrl
                            adjustedUrl = String.Format(SECRET_Format_AppendHostname, Me.Request.Url.Scheme, Me.Request.Url.Host, Me.Request.Url.Port, ResolveUrl(adjustedUrl))
                            Dim uriBuilder As New UriBuilder(adjustedUrl)
                            Dim query = uriBuilder.Query
                            ' UriBuilder.Query includes the leading "?", so a URL such as
                            ' "/app/Page.aspx?id=5" gives the path "/app/Page.aspx" and the query
                            ' "?id=5".
                            uriBuilder.Query = String.Empty
                            r1.Attributes(TCASDKKEY_PageLoader_HeadingURL) = uriBuilder.Path
                            r1.Attributes(TCASDKKEY_PageLoader_HeadingQueryString) = query
                        Else
                            r1.Text = node.Label
                            r1.NavigateUrl = node.Url

                            ' A linked node keeps its own URL as NavigateUrl and splits that same
                            ' URL into path and query attributes, the same way as a heading node.
                            Dim adjustedUrl As String = ResolveUrl(node.Url)
                            adjustedUrl = String.Format(SECRET_Format_AppendHostname, Me.Request.Url.Scheme, Me.Request.Url.Host, Me.Request.Url.Port, ResolveUrl(adjustedUrl))
                            Dim uriBuilder As New UriBuilder(adjustedUrl)
                            Dim query = uriBuilder.Query
                            uriBuilder.Query = String.Empty
                            r1.Attributes(TCASDKKEY_PageLoader_HeadingURL) = uriBuilder.Path
                            r1.Attributes(TCASDKKEY_PageLoader_HeadingQueryString) = query
                        End If


                        ' On mobile, or when the node has no search provider, the item is marked
                        ' as having no autocomplete. Otherwise, with AJAX callbacks enabled, it
                        ' gets two children: a search holder followed by a results item.
                        If Theme.IsMobile Or String.IsNullOrEmpty(node.SearchProvider) Then
                            r1.Attributes(TCASDKJS_MP_rMenu_ContainsAutoComplete) = TCASDKLANG_False

                            r1.GroupSettings.ExpandDirection = ExpandDirection.Down
                        ElseIf Utility.IsAjaxCallBackEnabled() And r1.Enabled Then

                            r1.Attributes(TCASDKJS_MP_rMenu_ContainsAutoComplete) = TCASDKLANG_True

                            r1.GroupSettings.ExpandDirection = ExpandDirection.Down

                            ' The holder's module attributes are set before InstantiateIn runs,
                            ' because the template copies them onto the combo box. Its class is
                            ' set after Add, because it needs the holder's level and index.
                            Dim iContainer As New RadMenuItem()
                            iContainer.GroupSettings.ExpandDirection = ExpandDirection.Right

                            iContainer.PostBack = False
                            iContainer.Attributes(TCASDKID_MP_rCmbItemAutoSearchAttribute) = TCASDKLANG_True
                            iContainer.Text = String.Format(TCASDKLANG_MP_PageTitle, r1.Text, CodeSnippet_BreadCrumbSearchText)
                            iContainer.NavigateUrl = TCASDKFUNC_MP_ZeroLocationString
                            iContainer.Attributes(TCASDKJS_MP_PageModuleKey) = node.PageModuleId
                            iContainer.Attributes(TCASDKJS_MP_PageModulePageKey) = CStr(node.PageId)
                            r1.Items.Add(iContainer)
                            iContainer.Attributes(HTMLAttribute_class) = String.Format(TCASDKPATH_MP_BreadCrumbSearchClassItem, r1.Attributes(HTMLAttribute_class), iContainer.Level, iContainer.Index)

                            Dim breadCrumbSearchContainer As New BreadCrumbSearchItemContainer()
                            breadCrumbSearchContainer.InstantiateIn(iContainer)

                            ' The second child carries the visibility attribute and its own class
                            ' built from the parent class, its level and its index.
                            Dim cList As New RadMenuItem()
                            cList.PostBack = False
                            cList.Attributes(TCASDKID_MP_cListBreadCrumb_IsVisibleAttribute) = TCASDKLANG_True
                            r1.Items.Add(cList)
                            cList.Attributes(HTMLAttribute_class) = String.Format(TCASDKPATH_MP_BreadCrumbSearchClassItem, r1.Attributes(HTMLAttribute_class), cList.Level, cList.Index)

                            ' The provider gets the holder item, the combo box and magnifier that
                            ' the template just created, and the breadcrumb item itself.
                            Dim searchProvider = DirectCast(Activator.CreateInstance(System.Type.GetType(node.SearchProvider, True)), Page.IPageSearchProvider)
                            searchProvider.Initialize(iContainer, New Page.PageSearchProviderInitiazeArgs(node.PageModuleId, node.PageId, breadCrumbSearchContainer.cmbSearch, breadCrumbSearchContainer.lnkMagnifier, r1))

                        End If

                    End If

                Next

                ' The logout item is added only on the first GET, after all breadcrumb nodes. On
                ' mobile it is preceded by one more separator.
                If Not Me.IsPostBack Then

                    If Theme.IsMobile() Then
                        Dim logoutSpaceItem As New RadMenuItem()
                        logoutSpaceItem.Enabled = False
                        logoutSpaceItem.Text = TCASDKLANG_LineBreakText
                        rMenu.Items.Add(logoutSpaceItem)
                    End If

                    Dim btnLogOut As New RadMenuItem()
                    btnLogOut.Text = Resources.UI.MasterPage.BreadCrumb_LogOut
                    btnLogOut.OuterCssClass = "logout-icon"
                    btnLogOut.NavigateUrl = TCASDKFUNC_MP_LogOutState
                    rMenu.Items.Add(btnLogOut)
                End If

                ' Registers rMenu with the page's AJAX manager as both the trigger and the control
                ' it updates.
                Utility.Page.DefaultAjaxManager.AjaxSettings.AddAjaxSetting(rMenu, rMenu)
            End If

        Catch
            'ignore
        End Try
    End Sub

    ''' <summary>
    ''' Only items carrying the settings attribute are handled. The attribute holds a
    ''' FormsAuthentication ticket, and its UserData is split on "|". Five parts mean a handler type
    ''' in part 1, with parts 2 to 4 passed as web part info. Any other count means the parts are
    ''' looked up in the page's icon table.
    ''' </summary>
    Private Sub RMenu_ItemClick(sender As Object, e As RadMenuEventArgs) Handles rMenu.ItemClick
        Dim item As RadMenuItem = e.Item

        If String.IsNullOrEmpty(item.Attributes(HTMLAttribute_tcaSettings)) Then
            Exit Sub
        End If

        Dim ticket = FormsAuthentication.Decrypt(item.Attributes(HTMLAttribute_tcaSettings))
        Dim data = ticket.UserData.Split("|"c)

        ' Check if we are performing the old way or new way
        If data.Length = 5 Then
            ' The web part info lives on the item only while the handler runs. The Finally removes
            ' it again even when the handler throws.
            item.Attributes(HTMLAttribute_webPartInfo) = String.Format(TCASDKLANG_WebPartInfo, data(2), data(3), data(4))
            Dim t As Type = Type.GetType(data(1), True)
            Dim obj As IPostBackMenuIconEventHandler = DirectCast(Activator.CreateInstance(t), IPostBackMenuIconEventHandler)
            Try
                obj.ClickHandler(item, e)
            Finally
                item.Attributes.Remove(HTMLAttribute_webPartInfo)
            End Try
            Exit Sub
        End If

        ' Get info from the page data and use that to get the remainder of the information
        Dim iconsDataTable As System.Data.DataTable = UI.Page.GetPageIconsDataTable(CStr(e.Item.Attributes(HTMLAttribute_cpLocations)), CInt(e.Item.Attributes(HTMLAttribute_Module_ModuleId)))

        ' Find the icon row
        Dim row = iconsDataTable.Rows.Find(New Object() {data(1), data(0), CInt(e.Item.Attributes(HTMLAttribute_Module_ModuleId))})
        If row Is Nothing Then
            Exit Sub
        End If

        ' Check if the security manager is set on this page
        If Not IsDBNull(row(TCASDKCOLUMN_Pages_Icons_SecurityManager)) AndAlso Not String.IsNullOrEmpty(CStr(row(TCASDKCOLUMN_Pages_Icons_SecurityManager))) Then
            ' An icon with a security manager type is handled only when that IconManager's
            ' CanDisplayIcon allows it for the row's module and icon id.
            Dim iconControl As Type = Type.GetType(CStr(row(TCASDKCOLUMN_Pages_Icons_SecurityManager)), True)
            Dim iconManager As IconManager = DirectCast(Activator.CreateInstance(iconControl), IconManager)
            If Not iconManager.CanDisplayIcon(CStr(row(TCASDKCOLUMN_ModuleDataTable_ModuleName)), CInt(row(TCASDKCOLUMN_ModuleDataTable_ModuleId)), CInt(row(TCASDKCOLUMN_Pages_Icons_IconId))) Then
                Exit Sub
            End If
        End If

        ' Check if the postback control is set and use that instead of the client callback if it is
        If Not IsDBNull(row(TCASDKCOLUMN_Pages_Icons_PostBackControl)) AndAlso Not String.IsNullOrEmpty(CStr(row(TCASDKCOLUMN_Pages_Icons_PostBackControl))) Then
            ' An icon with a postback control type runs demo-mode checking first, then creates the
            ' handler and calls it. Icons without one fall back to a client-side script.
            Utility.CheckDemoMode()
            Dim t As Type = Type.GetType(CStr(row(TCASDKCOLUMN_Pages_Icons_PostBackControl)), True)
            Dim obj As IPostBackMenuIconEventHandler = DirectCast(Activator.CreateInstance(t), IPostBackMenuIconEventHandler)
            obj.ClickHandler(item, e)
        Else
            ' During an AJAX postback the script goes into the AJAX manager's response scripts,
            ' keyed by the item ID. Otherwise a startup script is registered, built with the item
            ' text.
            If Utility.IsAjaxPostBack Then
                Utility.Page.DefaultAjaxManager.ResponseScripts.Add(String.Format(SECRET_LoadPageContentForJavaScript, item.ID))
                Return
            End If
            Me.Page.ClientScript.RegisterStartupScript(Me.Page.GetType(), TCASDKKEY_PageLoader_DefaultIconClickHandler, String.Format(TCASDKJS_MP_DefaultIconClickHandler, item.Text), True)
        End If
    End Sub

    ''' <summary>
    ''' Template that renders the search box of a bread crumb item.
    ''' </summary>
    Friend NotInheritable Class BreadCrumbSearchItemContainer
        Implements ITemplate

        ''' <summary>
        ''' Gets prepended to every child control ID. Both callers in this file leave it empty, so
        ''' the IDs are the bare suffixes.
        ''' </summary>
        Private _idPrefix As String = String.Empty
        Private _searchContainer As System.Web.UI.HtmlControls.HtmlGenericControl
        Private WithEvents _cmbSearch As RadComboBox
        Private _lnkMagnifier As HyperLink

        Public ReadOnly Property SearchContainer As System.Web.UI.HtmlControls.HtmlGenericControl
            Get
                Return _searchContainer
            End Get
        End Property

        Public ReadOnly Property cmbSearch As RadComboBox
            Get
                Return _cmbSearch
            End Get
        End Property

        Public ReadOnly Property lnkMagnifier As HyperLink
            Get
                Return _lnkMagnifier
            End Get
        End Property

        Public Property IdPrefix As String
            Get
                Return _idPrefix
            End Get
            Set(value As String)
                _idPrefix = value
            End Set
        End Property

        ''' <summary>
        ''' Builds the search box inside the container: a wrapper element holding a spacer, a
        ''' load-on-demand combo box and a magnifier link. Each call creates new controls and
        ''' overwrites the fields, so callers read cmbSearch and lnkMagnifier straight after calling
        ''' it.
        ''' </summary>
        Public Sub InstantiateIn(container As Control) Implements ITemplate.InstantiateIn
            _searchContainer = New System.Web.UI.HtmlControls.HtmlGenericControl(TCASDKHTML_MP_SearchContainerTag)
            _searchContainer.ID = _idPrefix & TCASDKID_MP_SearchContainerSuffix
            _searchContainer.Attributes(TCASDKHTML_MP_SearchContainerAttribute) = TCASDKHTML_MP_SearchContainerAttributeValue
            container.Controls.Add(_searchContainer)

            Dim spacer As New System.Web.UI.HtmlControls.HtmlGenericControl(TCASDKHTML_MP_SearchSpacerTag)
            spacer.Style(TCASDKCSS_MP_SearchSpacerStyle) = TCASDKCSS_MP_SearchSpacerStyleValue
            spacer.ID = _idPrefix & TCASDKID_MP_SearchSpacerSuffix
            _searchContainer.Controls.Add(spacer)

            _cmbSearch = New RadComboBox()
            _cmbSearch.ID = _idPrefix & CodeSnippet_BreadCrumbSearchText
            _cmbSearch.Skin = TCASDKID_MP_SearchComboBoxSkin
            _cmbSearch.EnableLoadOnDemand = True
            _cmbSearch.ShowMoreResultsBox = True
            _cmbSearch.ShowWhileLoading = True
            ' Virtual scrolling follows what the page's database connection supports, so
            ' Utility.Page must be set when the template is instantiated.
            _cmbSearch.EnableVirtualScrolling = Utility.Page.DatabaseConnection.SupportsVirtualRowsFound
            ' Telerik waits this many milliseconds after typing before requesting items from the
            ' web service.
            _cmbSearch.ItemRequestTimeout = 250
            _cmbSearch.ShowToggleImage = False
            _cmbSearch.EmptyMessage = Resources.UI.MasterPage.PageSearch_EmptyMessage
            _cmbSearch.WebServiceSettings.Path = TCASDKPATH_MP_SearchWebServicePath
            _cmbSearch.WebServiceSettings.Method = TCASDKFUNC_MP_SearchWebServiceMethod
            _cmbSearch.OnClientItemsRequesting = TCASDKJS_MP_OnClientItemsRequesting
            _cmbSearch.OnClientItemsRequested = TCASDKJS_MP_OnClientItemsRequested
            _cmbSearch.OnClientDropDownOpened = TCASDKJS_MP_OnClientDropDownOpened
            _cmbSearch.OnClientSelectedIndexChanging = TCASDKJS_MP_OnClientSelectedIndexChanging
            _cmbSearch.OnClientSelectedIndexChanged = TCASDKJS_MP_OnClientSelectedIndexChanged
            _cmbSearch.ItemsPerRequest = 10
            ' The height fits one page of results at 17 pixels per row: 10 × 17 = 170 px.
            _cmbSearch.Height = System.Web.UI.WebControls.Unit.Pixel(_cmbSearch.ItemsPerRequest * 17)
            _cmbSearch.NoWrap = True
            ' Exposes the page size (here "10") to the client-side requesting handlers.
            _cmbSearch.Attributes(TCASDKJS_MP_ItemsPerRequestAttribute) = CStr(_cmbSearch.ItemsPerRequest)
            _searchContainer.Controls.Add(_cmbSearch)

            _lnkMagnifier = New HyperLink()
            _lnkMagnifier.ID = _idPrefix & TCASDKID_MP_MagnifierSuffix
            _lnkMagnifier.SkinID = TCASDKID_MP_MagnifierSkinId
            ' VirtualPathUtility.ToAbsolute accepts only app-relative ("~/") or rooted paths, so
            ' the magnifier image constant must be one of those.
            _lnkMagnifier.ImageUrl = VirtualPathUtility.ToAbsolute(TCASDKPATH_MP_MagnifierImage)
            _lnkMagnifier.Style(TCASDKCSS_MP_MagnifierStyle1) = TCASDKCSS_MP_MagnifierStyleValue1
            _lnkMagnifier.Style(TCASDKCSS_MP_MagnifierStyle2) = TCASDKCSS_MP_MagnifierStyleValue2
            _searchContainer.Controls.Add(_lnkMagnifier)

            ' Only when the host is a menu item: the combo box takes the menu's client ID, the
            ' item's module keys and its CSS class. The item, in turn, records the client IDs of
            ' the combo box and the magnifier. This is why callers set those item attributes
            ' before calling InstantiateIn.
            If TypeOf container Is RadMenuItem Then
                Dim menuItem = CType(container, RadMenuItem)
                _cmbSearch.Attributes(TCASDKID_MP_rMCResponsive) = menuItem.Menu.ClientID
                _cmbSearch.Attributes(TCASDKJS_MP_PageModuleKey) = menuItem.Attributes(TCASDKJS_MP_PageModuleKey)
                _cmbSearch.Attributes(TCASDKJS_MP_PageModulePageKey) = menuItem.Attributes(TCASDKJS_MP_PageModulePageKey)
                _cmbSearch.Attributes(TCASDKJS_MP_ParentClassAttribute) = menuItem.Attributes(HTMLAttribute_class)
                menuItem.Attributes(TCASDKJS_MP_ComboBoxClientIdAttribute) = _cmbSearch.ClientID
                menuItem.Attributes(TCASDKJS_MP_MagnifierClientIdAttribute) = _lnkMagnifier.ClientID
            End If
        End Sub
    End Class

End Class
End Namespace
