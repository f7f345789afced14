Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Web.UI
Imports SolneZa.SDK.Web.WebControls

Public Class Utility
    Public Const JavascriptTagStart As String = "<script type=""text/javascript"">"
    Public Const JavascriptTagEnd As String = "</script>"

    ''' <summary>
    ''' Braces are doubled for String.Format. The handler removes itself after its first run, so {0}
    ''' runs on one load only.
    ''' </summary>
    Public Const ApplicationAddLoadScriptOnceFormat As String =
                    "Sys.Application.add_load(function(){{ {0};Sys.Application.remove_load(arguments.callee); }});"

    Public Shared ReadOnly NoRedirect() As String = {ASP_NET_31.vbPredefined, ASP_NET_30.vbPredefined, ASP_NET_20.vbPredefined}

    ''' <summary>
    ''' Gets the filename of the current page
    ''' </summary>
    ''' <param name="removeQueryString">Determines if the query string should be removed from the filename</param>
    ''' <returns>Name of the current page</returns>
    ''' <exception cref="ArgumentNullException">removeQueryString is a null reference</exception>
    ''' <exception cref="NotSupportedException">Utility methods only work in the website environment</exception>
    Public Shared Function GetCurrentPageName(ByVal removeQueryString As Boolean) As String
        ' Because utility methods only run in the website environment
        ' attempts to run a utility method outside of this environment
        ' should throw an exception
        If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

        ' check if the passed arguments are valid before allowing execution
        If IsNothing(removeQueryString) Then
            Throw New ArgumentNullException("removeQueryString")
        End If

        ' get the url of the current page
        Dim pageName As String =
                System.Web.HttpContext.Current.Request.Path.Substring(
                    System.Web.HttpContext.Current.Request.Path.LastIndexOf(ASP_NET_CoreFunctions) + 1)

        ' remove the querystring if needed
        If removeQueryString Then
            If pageName.IndexOf(COMMON_QUESTION_MARK) <> -1 Then
                pageName = pageName.Substring(0, pageName.IndexOf(COMMON_QUESTION_MARK))
            End If
        End If

        ' return the result
        Return pageName
    End Function

    ''' <summary>
    ''' Gets the filename of the current page
    ''' </summary>
    ''' <returns>Name of the current page</returns>
    ''' <exception cref="NotSupportedException">Utility methods only work in the website environment</exception>
    Public Shared Function GetCurrentPageName() As String
        ' Because utility methods only run in the website environment
        ' attempts to run a utility method outside of this environment
        ' should throw an exception
        If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

        ' return the result
        Return GetCurrentPageName(False)
    End Function

    ''' <summary>
    ''' Gets the title of the page
    ''' </summary>
    ''' <returns>Title of the current page</returns>
    Public Shared Function GetCurrentPageTitle() As String
        ' Returns Nothing when no page has stored a title for this request. PageLoadVariables
        ' itself never returns Nothing.
        Return CStr(PageLoadVariables(PageVariables.PageTitle))
    End Function

    ''' <summary>
    ''' Checks the user agent to determine if internet explorer is being used
    ''' </summary>
    ''' <returns>Returns true if IE is detected, otherwise returns false</returns>
    ''' <exception cref="NotSupportedException">Utility methods only work in the website environment</exception>
    Public Shared Function ClientIsUsingIE() As Boolean
        ' Because utility methods only run in the website environment
        ' attempts to run a utility method outside of this environment
        ' should throw an exception
        If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

        ' Use Try Catch in case the dom version cannot be read
        ' so we can have its default value "false"
        Try
            ' The Integer major version converts to Boolean, so any nonzero version gives True and
            ' a browser reporting 0 gives False.
            ClientIsUsingIE = System.Web.HttpContext.Current.Request.Browser.MSDomVersion.Major
        Catch
            ClientIsUsingIE = False
        End Try
    End Function

    ''' <summary>
    ''' Replaces all variables within the string with their value
    ''' </summary>
    ''' <param name="s">String to replace variables within</param>
    ''' <returns>String with variables replaced with their value</returns>
    ''' <remarks>This method encodes the values to prevent malicious users from hacking your site with XSS attacks</remarks>
    ''' <exception cref="NotSupportedException">Utility methods only work in the website environment</exception>
    ''' <exception cref="ArgumentNullException"><paramref name="s"/> cannot be null</exception>
    Public Shared Function ReplaceValues(ByVal s As String) As String
        If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

        ' Only this overload rejects Nothing and checks the environment. The two-argument overload
        ' does neither and reads HttpContext.Current directly.
        If IsNothing(s) Then Throw New ArgumentNullException(ReplaceValues_S)

        ' replace values
        Return ReplaceValues(s, True)
    End Function

    ''' <summary>
    ''' Replaces all variables within the string with their value
    ''' </summary>
    ''' <param name="s">String to replace variables within</param>
    ''' <param name="htmlEncode">Determines if output should be html encoded before being returned</param>
    ''' <returns>String with variables replaced with their value</returns>
    ''' <remarks>This method encodes the values to prevent malicious users from hacking your site with XSS attacks</remarks>
    Public Shared Function ReplaceValues(ByVal s As String, ByVal htmlEncode As Boolean) As String
        For Each key As String In System.Web.HttpContext.Current.Request.QueryString.Keys
            ' Query keys are Nothing for values given without "=". Keys containing SolneZa_ID are
            ' never substituted.
            If key IsNot Nothing AndAlso key.IndexOf(SolneZa_ID, StringComparison.Ordinal) = -1 Then
                If IsNumeric(System.Web.HttpContext.Current.Request.QueryString(key)) Then
                    ' Only numeric values replace the token, which is the key between
                    ' COMMON_SIGN_LEFT_CURLY_BRACE and COMMON_SIGN_RIGHT_CURLY_BRACE, matched
                    ' case-insensitively. IsNumeric also accepts forms such as exponents, so the
                    ' value is still HTML-encoded when htmlEncode is True.
                    s = SDK.Misc.Strings.ReplaceCaseInsensitive(s, String.Format(COMMON_SIGN_LEFT_CURLY_BRACE & "{0}" &
                                                                COMMON_SIGN_RIGHT_CURLY_BRACE, key),
                                               IIf(htmlEncode,
                                                   System.Web.HttpUtility.HtmlEncode(
                                                       System.Web.HttpContext.Current.Request.QueryString(key)),
                                                   System.Web.HttpContext.Current.Request.QueryString(key)).ToString())
                End If
            End If
        Next
        ' Query values are substituted first, so the parser sees text in which those tokens are
        ' already replaced.
        Dim p As New SDK.Scripting.InputParser(s, htmlEncode)
        Return ReplaceValues_P(p)
    End Function

    ''' <summary>
    ''' Replaces all variables within the parser with their value
    ''' </summary>
    ''' <param name="p">Parser to replace variables within</param>
    ''' <returns>String with variables replaced with their value</returns>
    Private Shared Function ReplaceValues_P(ByVal p As SDK.Scripting.InputParser) As String
        Page.ReplaceValues(p)
        Return p.GetOutput()
    End Function

    ''' <summary>
    ''' Gets a database connection
    ''' </summary>
    ''' <returns>Database connection</returns>
    Public Shared Function GetPageDatabaseConnection() As SolneZa.Interfaces.Database.IDatabaseProvider
        If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

        ' When the handler is not a page, a manager from DatabaseManager is returned instead of
        ' the page's connection.
        If Page Is Nothing Then
            Return SDK.Database.DatabaseManager.CreateDatabaseManager()
        Else
            Return Page.DatabaseConnection
        End If
    End Function

    ''' <summary>
    ''' Registers a start-up script if the key is unique
    ''' </summary>
    ''' <param name="key">Unique key</param>
    ''' <param name="script">Script to register</param>
    ''' <param name="endOfPage">Determines if script is placed at end of page</param>
    ''' <exception cref="ArgumentNullException">key/script cannot be a null reference</exception>
    ''' <exception cref="NotSupportedException">Utility methods only work in the website environment</exception>
    Public Shared Sub RegisterClientScriptBlock(ByVal key As String, ByVal script As String, ByVal endOfPage As Boolean)
        ' Because utility methods only run in the website environment
        ' attempts to run a utility method outside of this environment
        ' should throw an exception
        If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

        ' check if the passed arguments are valid before allowing execution
        If IsNothing(key) Then
            Throw New ArgumentNullException(ReplaceValues_Key)
        End If

        If IsNothing(script) Then
            Throw New ArgumentNullException(ReplaceValues_Script)
        End If


        ' register client script
        If Page IsNot Nothing Then
            If endOfPage Then
                ' GetType(String) is the type half of the duplicate key, so keys are shared across
                ' all callers and page types. A second registration with the same key is ignored.
                ' Startup scripts go just before the closing form tag; script blocks go just after
                ' the opening one. The script must not carry its own script tags, because
                ' ScriptStartTag and ScriptEndTagNl wrap it.
                DirectCast(Page, System.Web.UI.Page).ClientScript.RegisterStartupScript(GetType(String), key,
                                                                                        ScriptStartTag & script &
                                                                                        ScriptEndTagNl)
            Else
                DirectCast(Page, System.Web.UI.Page).ClientScript.RegisterClientScriptBlock(GetType(String), key,
                                                                                            ScriptStartTag & script &
                                                                                            ScriptEndTagNl)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Registers a start-up script if the key is unique
    ''' </summary>
    ''' <param name="key">Unique key</param>
    ''' <param name="script">Script to register</param>
    ''' <exception cref="ArgumentNullException">key/script cannot be a null reference</exception>
    ''' <exception cref="NotSupportedException">Utility methods only work in the website environment</exception>
    Public Shared Sub RegisterClientScriptBlock(ByVal key As String, ByVal script As String)
        RegisterClientScriptBlock(key, script, False)
    End Sub

    ''' <summary>
    ''' Returns the current page object
    ''' </summary>
    ''' <value>Page object associated with the current request</value>
    Public Shared ReadOnly Property Page() As UI.Page
        Get
            ' Because utility methods only run in the website environment
            ' attempts to run a utility method outside of this environment
            ' should throw an exception
            If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

            ' IsAssignableFrom also accepts subclasses. For handlers that are not pages, this
            ' returns Nothing, and callers must allow for that.
            If GetType(UI.Page).IsAssignableFrom(System.Web.HttpContext.Current.CurrentHandler.GetType) Then
                Return DirectCast(System.Web.HttpContext.Current.CurrentHandler, UI.Page)
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Gets a hashtable containing information for the current page.
    ''' </summary>
    ''' <value>Hashtable populated with the variables passed during PageLoads of the current request</value>
    Public Shared ReadOnly Property PageLoadVariables() As Hashtable
        Get
            ' get the hashtable containing the page load variables from storage
            Dim variables As Hashtable = DirectCast(System.Web.HttpContext.Current.Items(PageVariables.PageExecuted), Hashtable)

            ' create a new hashtable if none exists
            If variables Is Nothing Then
                variables = New Hashtable()
            End If
            ' Storing the table in HttpContext.Items keeps it per request, and writing it back
            ' makes later callers in the same request get this same instance.
            System.Web.HttpContext.Current.Items(PageVariables.PageExecuted) = variables

            ' return the hashtable
            Return variables
        End Get
    End Property

    ''' <summary>
    ''' Redirects the client to the home page
    ''' </summary>
    ''' <exception cref="NotSupportedException">Utility methods only work in the website environment</exception>
    Public Shared Sub RedirectToHomePage()
        ' Because utility methods only run in the website environment
        ' attempts to run a utility method outside of this environment
        ' should throw an exception
        If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

        ' redirect to home page
        Try
            ' Response.End and Response.Redirect abort the thread, and the runtime raises
            ' ThreadAbortException again at the end of each catch block. The request still ends
            ' here; the catch only keeps the abort out of other error handling.
            Redirect("default.aspx")
        Catch ex As System.Threading.ThreadAbortException
        End Try
    End Sub

    ''' <summary>
    ''' Redirects to a specified url
    ''' </summary>
    ''' <param name="url">Url to redirect to</param>
    Public Shared Sub Redirect(ByVal url As String)
        Try
            ' Page is read only when the url contains COMMON_FORWARD_SLASH_THEMESV3. If it is
            ' Nothing then, the NullReferenceException falls to the general catch, which logs it
            ' and does a plain redirect.
            If Theme.SelectedThemeIsMVC() AndAlso
               ((url.IndexOf(COMMON_FORWARD_SLASH_THEMESV3) <> -1 AndAlso
                 Not String.IsNullOrEmpty(Page.MasterPageFile) AndAlso
                 Page.MasterPageFile.IndexOf(MASTERPAGE_BLANK_MASTER_PAGE) <> -1) _
                Or url.StartsWith(THEMESMVC)) Then
                'MVC Theme support
                Dim ExcludedPages As String() =
                        {COMMON_LOGIN_PAGE, COMMON_LOGOFF_PAGE, COMMON_ERROR_PAGE, PASSWORD_PAGE,
                         COMMON_INSTALL_PAGE, LANGUAGE_PAGE, CP_PAPER_PAGE, COMMON_SIGN_UP_PAGE, FORGOT_PASSWORD_PAGE}
                Dim pageIsExcluded As Boolean = False
                Dim i As Integer

                ' This is a substring match anywhere in the url, so a query string that names an
                ' excluded page also excludes it. Excluded urls skip this branch and use the plain
                ' redirect below.
                For i = 0 To ExcludedPages.Length - 1
                    If url.IndexOf(ExcludedPages(i)) <> -1 Then
                        pageIsExcluded = True
                        Exit For
                    End If
                Next

                If (Not pageIsExcluded) Then
                    If url.IndexOf(LOGIN_FOR_THE_LOG_IN_PAGE) <> -1 Then
                        url = Page.ResolveUrl(url)
                    Else
                        If url.IndexOf(SPEED_PIECE_EXPLICIT_PROFILE_PICTURE) <> -1 Then
                            ' The whole url, query string included, is replaced.
                            url = THEMESMVC
                        Else
                            'SSO Support
                            url = url.Replace(Page.ResolveUrl(SSO_BASE_PATH), SSO_BASE_PATH)
                            ' Each Replace works on the output of the one before it, so a later
                            ' pattern can match text an earlier one produced. Reordering changes
                            ' the result.
                            url = url.Replace(COMMON_FORWARD_SLASH_THEMESV3, String.Empty) _
                                .Replace(ASP_NET_QUESTION_RE_ASP, ASP_NET_QUESTION_ASP_NET_RE) _
                                .Replace(ASP_NET_AMPERSAND_AMP, ASP_NET_AMPERSAND_RE_ASPX) _
                                .Replace(ASP_NET_EQUAL_EQ, ASP_NET_EQUAL_RE_ASPX) _
                                .Replace(ASP_NET_AT_AT, ASP_NET_AT_RE_PASSWORD_TBK) _
                                .Replace(ASP_NET_HASH_EMAIL_TBK, ASP_NET_HASH_RE_TBK) _
                                .Replace(SSO_PATH_SEARCH, SSO_PATH_REPLACE)
                        End If
                        ' ResolveUrl turns an app-relative "~" path into a path from the site root
                        ' before the final replacement.
                        url = Page.ResolveUrl(url) _
                            .Replace(APPCENTER_DEV_BLANK_WWW, ASP_NET_CoreFunctions)
                    End If

                    ' Both branches end the response, so once a non-excluded url gets here, the
                    ' code below it never runs.
                    If IsAjaxPostBack() Then
                        System.Web.HttpContext.Current.Response.Clear()
                        System.Web.HttpContext.Current.Response.Write(
                            String.Format(COMMON_SOLNEZA_RDT + "{0}|{1}|", 27 + url.Length, url))
                        System.Web.HttpContext.Current.Response.End()
                    Else
                        System.Web.HttpContext.Current.Response.Clear()
                        ' window.top moves the outermost window, so a redirect raised inside a
                        ' frame or dialog leaves it.
                        System.Web.HttpContext.Current.Response.Write(String.Format("<script>window.top.location.href='{0}';</script>", url))
                        System.Web.HttpContext.Current.Response.End()
                    End If

                End If
            End If


            ' Reaching here means the themed branch above did not end the response.
            If IsAjaxPostBack() Then
                If url.StartsWith(COMMON_TILDE_TILDE) Then
                    url = Page.ResolveUrl(url)
                End If

                ' Both operands are evaluated because of And. Only this Mono and browser
                ' combination gets a length-prefixed body instead of a standard redirect.
                If SDK.Utility.IsMonoEnvironment() And System.Web.HttpContext.Current.Request.Browser.Browser = ASP_NET_07 Then
                    System.Web.HttpContext.Current.Response.Clear()
                    System.Web.HttpContext.Current.Response.Write(String.Format(COMMON_TILDE_TBK, url.Length, url))
                    System.Web.HttpContext.Current.Response.End()
                Else
                    ' Response.Redirect ends the response by default, which raises the
                    ' ThreadAbortException caught below.
                    System.Web.HttpContext.Current.Response.Redirect(url)
                End If
            Else
                System.Web.HttpContext.Current.Response.Redirect(url)
            End If
        Catch ex As System.Threading.ThreadAbortException
            'ignore, this exception is expected
        Catch ex As Exception
            LogManager.WriteError(ex, url)
            ' This redirect runs outside the Try, so anything it raises, including the thread
            ' abort, reaches the caller.
            System.Web.HttpContext.Current.Response.Redirect(url)
        End Try
    End Sub

    ''' <summary>
    ''' Redirects to the parent page
    ''' </summary>
    ''' <exception cref="NotSupportedException">Utility methods only work in the website environment</exception>
    Public Shared Sub RedirectToParentPage()
        ' Because utility methods only run in the website environment
        ' attempts to run a utility method outside of this environment
        ' should throw an exception
        If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

        ' redirect to parent page
        Try
            Redirect(GetParentPageUrl())
        Catch ex As System.Threading.ThreadAbortException
        End Try
    End Sub

    ''' <summary>
    ''' Gets the parent page's url from the page call stack
    ''' </summary>
    ''' <returns>Parent page's url, or if no parent page exists, returns "default.aspx"</returns>
    ''' <exception cref="NotSupportedException">Utility methods only work in the website environment</exception>
    Public Shared Function GetParentPageUrl() As String
        ' Because utility methods only run in the website environment
        ' attempts to run a utility method outside of this environment
        ' should throw an exception
        If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

        ' Falls back to default.aspx when no parent page was stored.
        If Page.GetVariable(PageVariables.ParentPage) Is Nothing Then
            Return "default.aspx"
        Else
            Return CStr(Page.GetVariable(PageVariables.ParentPage))
        End If
    End Function

    ''' <summary>
    ''' Checks if a control is visible by looping through the parent controls and checking the visible property of each parent control.
    ''' Also handles multipage views.
    ''' </summary>
    ''' <param name="control">Control to check</param>
    ''' <returns><c>True</c> if the control and its parent controls are visible; <c>false</c> otherwise.</returns>
    Public Shared Function IsControlVisible(ByVal control As Control) As Boolean
        ' loop through all parents until the root
        Do Until control Is Nothing
            ' if the control is not visible then return false
            If Not control.Visible Then
                Return False
            End If

            ' if the current control is a radpageview then check if it is inside
            ' a radmultipage and make sure that this radpageview is selected
            If control.GetType() Is GetType(Telerik.Web.UI.RadPageView) Then
                Dim radPageView As Telerik.Web.UI.RadPageView = DirectCast(control, Telerik.Web.UI.RadPageView)
                ' When the multipage renders only the selected view, an unselected view is not
                ' rendered even if Visible is True. When it renders all views, an unselected one
                ' still counts as visible.
                If radPageView.MultiPage.RenderSelectedPageOnly And Not radPageView.Selected Then
                    Return False
                End If
            End If

            ' move to the next parent control
            control = control.Parent
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Gets the site map
    ''' </summary>
    ''' <returns>Data table containing site map</returns>
    Public Shared Function GetSiteMap() As DataTable
        ' check for the site map in the cache
        Dim siteMap As DataTable = DirectCast(Cache.GetFromCache(Cache.CacheSiteMap), DataTable)

        ' if the site map does not exist then get it from the database and put it in the cache
        ' otherwise attempt to pull an item from the site map, if the database connection is closed then
        ' a null reference exception will be thrown. Re-get the site map if an exception is thrown
        If siteMap Is Nothing Then
            siteMap = Page.DatabaseConnection.Execute(
                SiteMap_DataTable)

            ' set the primary keys on the sitemap table
            siteMap.PrimaryKey = New System.Data.DataColumn() {siteMap.Columns(SolneZa_TypeId), siteMap.Columns(SpeedPiece_Key)}

            'cache site map
            Cache.StoreToCache(Cache.CacheSiteMap, siteMap)

        Else
            Try
                ' The row found here is discarded. The call only tests whether the cached table
                ' can still be read.
                siteMap.Rows.Find(New Object() {1, String.Empty})
            Catch
                'we should get an exception here if a data reader is open. open data readers can't be
                '"re-opened", so we need to repopulate the datatable object.
                Cache.StoreToCache(Cache.CacheSiteMap, Nothing)
                ' This recursion goes at most one level deep. With the cache cleared, the call
                ' takes the load branch, which never probes, so it cannot throw back into this
                ' catch.
                Return GetSiteMap()
            End Try
        End If

        ' return site map
        Return siteMap
    End Function

    ''' <summary>
    ''' Gets the cookie value from the directory
    ''' </summary>
    ''' <param name="cookieName">Cookie name</param>
    ''' <returns>Cookie value</returns>
    ''' <exception cref="ArgumentNullException">cookieName cannot be a null reference</exception>
    Public Shared Function GetCookieValue(ByVal cookieName As String) As String
        ' Because utility methods only run in the website environment
        ' attempts to run a utility method outside of this environment
        ' should throw an exception
        If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

        ' check if the passed arguments are valid before allowing execution
        If IsNothing(cookieName) Then
            Throw New ArgumentNullException(GetCookieValue_CookieName)
        End If

        ' get the cookie from the directory
        Dim cook As System.Web.HttpCookie = System.Web.HttpContext.Current.Request.Cookies(cookieName)

        ' return the result either empty string or the cookie value
        If cook Is Nothing Then
            ' A missing cookie and a cookie without a value both give an empty string, so callers
            ' cannot tell them apart.
            Return String.Empty
        ElseIf cook.Value Is Nothing Then
            Return String.Empty
        Else
            Return cook.Value
        End If
    End Function

    ''' <summary>
    ''' Sets the cookie value and expiration for the specified cookie
    ''' </summary>
    ''' <param name="cookieName">Cookie name</param>
    ''' <param name="value">Cookie value</param>
    ''' <exception cref="ArgumentNullException">cookieName cannot be a null reference</exception>
    Public Shared Sub SetCookieValue(ByVal cookieName As String, ByVal value As String)
        SetCookieValue(cookieName, value, False)
    End Sub

    ''' <summary>
    ''' Sets the cookie value and expiration for the specified cookie
    ''' </summary>
    ''' <param name="cookieName">Cookie name</param>
    ''' <param name="value">Cookie value</param>
    ''' <param name="currentSessionOnly">Determines if the cookie should only be valid for the current session</param>
    ''' <exception cref="ArgumentNullException">cookieName cannot be a null reference</exception>
    Public Shared Sub SetCookieValue(ByVal cookieName As String, ByVal value As String, ByVal currentSessionOnly As Boolean)
        ' Because utility methods only run in the website environment
        ' attempts to run a utility method outside of this environment
        ' should throw an exception
        If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

        ' check if the passed arguments are valid before allowing execution
        If IsNothing(cookieName) Then
            Throw New ArgumentNullException(SetCookieValue_CookieName)
        End If

        Dim cook As System.Web.HttpCookie = Nothing
        If Array.Exists(System.Web.HttpContext.Current.Response.Cookies.AllKeys,
                        Function(k) String.Equals(k, cookieName, StringComparison.OrdinalIgnoreCase)) Then
            cook = System.Web.HttpContext.Current.Response.Cookies(cookieName)
        End If

        'if the cookie already exists
        If cook IsNot Nothing Then
            ' if the cookie is the same then exit
            If cook.Value = value Then
                ' An unchanged value is not written again to the response.
                Exit Sub
            End If

            cook.Value = value
        Else
            'no cookie, create a new one
            Dim newCookie As New System.Web.HttpCookie(cookieName, value)

            'if we're storing permanent information
            If Not currentSessionOnly Then
                newCookie.Expires = Now.AddDays(15)
            End If

            'if value is empty we are deleting the cookie. set the expiration
            'date in the past to expire this cookie
            If String.IsNullOrEmpty(value) Then
                newCookie.Expires = Now.AddDays(-15)
            End If
            System.Web.HttpContext.Current.Response.Cookies.Add(newCookie)
        End If
    End Sub


    ''' <summary>
    ''' Deletes a cookie from the client
    ''' </summary>
    ''' <param name="cookieName">Cookie name</param>
    ''' <exception cref="ArgumentNullException">cookieName cannot be a null reference</exception>
    Public Shared Sub DeleteCookie(ByVal cookieName As String)
        ' Because utility methods only run in the website environment
        ' attempts to run a utility method outside of this environment
        ' should throw an exception
        If Not SDK.Utility.IsWebEnvironment() Then Throw New NotSupportedException(GetCurrentPageName_UnhandledType)

        ' check if the passed arguments are valid before allowing execution
        If IsNothing(cookieName) Then
            Throw New ArgumentNullException(DeleteCookie_CookieName)
        End If

        ' delete the cookie
        System.Web.HttpContext.Current.Response.Cookies(cookieName).Expires = DateTime.Now.AddDays(-30)
    End Sub

    ''' <summary>
    ''' Determines if ajax is enabled
    ''' </summary>
    ''' <returns>Returns true if ajax is enabled, otherwise returns false</returns>
    Public Shared Function IsAjaxEnabled() As Boolean
        If System.Web.HttpContext.Current Is Nothing Then
            ' Boolean.Parse throws when the setting is missing or is not "True" or "False".
            Return Boolean.Parse(SDK.Utility.AppSettings.[Get](AjaxEnabled))
        Else
            ' A mobile theme turns AJAX off whatever the setting says. Both operands are
            ' evaluated.
            Return Boolean.Parse(SDK.Utility.AppSettings.[Get](AjaxEnabled)) And Not Theme.IsMobile()
        End If
    End Function

    ''' <summary>
    ''' Determines if ajax callbacks are enabled
    ''' </summary>
    ''' <returns>Returns true if ajax callbacks are enabled, otherwise returns false</returns>
    Public Shared Function IsAjaxCallBackEnabled() As Boolean
        Return Boolean.Parse(SDK.Utility.AppSettings.[Get](AjaxCallBackEnabled))
    End Function

    ''' <summary>
    ''' Returns the control with the specified client id
    ''' </summary>
    ''' <param name="clientId">Client Id to search for</param>
    ''' <returns>Control with specified Id, or nothing if the id is not found</returns>
    Public Shared Function FindControlByClientId(ByVal clientId As String) As Control
        ' Search order is the page, the master, the master's tree, then the page's tree. On
        ' duplicate client ids, a master control wins.
        If Page.ClientID.Equals(clientId) Then
            Return Page
        End If

        If Page.Master IsNot Nothing Then
            If Page.Master.ClientID.Equals(clientId) Then
                Return Page.Master
            End If

            Dim foundMaster As Control = FindControlByClientId(Page.Master, clientId)
            If foundMaster IsNot Nothing Then
                Return foundMaster
            End If
        End If

        Return FindControlByClientId(Page, clientId)
    End Function

    ''' <summary>
    ''' Returns the control with the specified client id
    ''' </summary>
    ''' <param name="parent">Control to search through</param>
    ''' <param name="clientId">Client Id to search for</param>
    ''' <returns>Control with specified Id, or nothing if the id is not found</returns>
    Public Shared Function FindControlByClientId(ByVal parent As Control, ByVal clientId As String) As Control
        ' loop through all child controls of the current parent
        For Each child As Control In parent.Controls
            ' if the current child control is the clientId than exit loop
            If child.ClientID.Equals(clientId) Then
                Return child
            End If

            Dim foundChild As Control
            ' if the current child has child controls, recusively check those as well
            If child.HasControls() Then
                ' The search is depth-first, so the first match in control order is returned.
                foundChild = FindControlByClientId(child, clientId)
                If foundChild IsNot Nothing Then
                    Return foundChild
                End If
            End If
        Next

        ' return null because the control was not found
        Return Nothing
    End Function


    ''' <summary>
    ''' Returns the control with the specified id
    ''' </summary>
    ''' <param name="controlId">Id to search for</param>
    ''' <returns>Control with specified Id, or nothing if the id is not found</returns>
    Public Shared Function FindControlById(ByVal controlId As String) As Control
        ' Ids are only unique within a naming container, so the first match in depth-first order
        ' wins, with the master searched before the page.
        If Page IsNot Nothing AndAlso Page.ID IsNot Nothing _
            AndAlso Page.ID.Equals(controlId) Then
            Return Page
        End If

        If Page IsNot Nothing AndAlso Page.Master IsNot Nothing AndAlso Page.Master.ID IsNot Nothing Then
            If Page.Master.ID.Equals(controlId) Then
                Return Page.Master
            End If

            Dim foundMaster As Control = FindControlById(Page.Master, controlId)
            If foundMaster IsNot Nothing Then
                Return foundMaster
            End If
        End If

        ' The recursive overload returns Nothing for a Nothing parent, so no Page check is needed
        ' here.
        Return FindControlById(Page, controlId)
    End Function

    ''' <summary>
    ''' Returns the control with the specified id
    ''' </summary>
    ''' <param name="parent">Control to search through</param>
    ''' <param name="controlId">Id to search for</param>
    ''' <returns>Control with specified Id, or nothing if the id is not found</returns>
    Public Shared Function FindControlById(ByVal parent As Control, ByVal controlId As String) As Control
        ' if its a nothing parent control than return back the nothing control
        If parent Is Nothing Then
            Return Nothing
        End If

        ' loop through all child controls of the current parent
        For Each child As Control In parent.Controls
            ' if the current child control is the controlId than exit loop
            If child.ID IsNot Nothing AndAlso child.ID.Equals(controlId) Then
                Return child
            End If

            Dim foundChild As Control
            ' if the current child has child controls, recusively check those as well
            If child.HasControls() Then
                foundChild = FindControlById(child, controlId)
                If foundChild IsNot Nothing Then
                    Return foundChild
                End If
            End If
        Next

        ' return null because the control was not found
        Return Nothing
    End Function

    ''' <summary>
    ''' Determines if the current request is an AJAX postback
    ''' </summary>
    ''' <returns>Returns true if postback is ajax postback, otherwise returns false</returns>
    Public Shared Function IsAjaxPostBack() As Boolean
        ' return false if form collection value does not exist or output value is empty
        Try
            ' Only the presence of the form field counts, so an empty value still counts as AJAX.
            ' A missing field, or any exception such as Page being Nothing, gives False.
            Return Not IsNothing(Page.Request.Form(ASP_NET_13))
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the most possible ajax control that triggered the ajax request
    ''' </summary>
    ''' <returns>Returns ajax control</returns>
    Public Shared Function GetCurrentAjaxControl() As Telerik.Web.UI.RadAjaxControl
        ' return nothing if not ajax call
        If Not IsAjaxPostBack() Then
            Return Nothing
        End If

        ' Returns Nothing when no control has that client id. A control that is not a
        ' RadAjaxControl makes the cast throw.
        Return DirectCast(FindControlByClientId(Page.Request.Form(ASP_NET_13)), Telerik.Web.UI.RadAjaxControl)
    End Function

    ''' <summary>
    ''' Registers a start-up script if the key is unique and handles ajax
    ''' </summary>
    ''' <param name="script">Script to register</param>
    ''' <param name="onFirstLoad">Determine to execute the script on firstload if not postback</param>
    ''' <param name="onPostBack">Determine if script should execute during postback</param>
    ''' <param name="onAjaxCallBack">Determine to execute the script only on ajax callback</param>
    ''' <param name="endOfPage">Determines if script is placed at end of page</param>
    Public Shared Sub AddClientScript(ByVal script As String, ByVal onFirstLoad As Boolean, ByVal onPostBack As Boolean, _
                                      ByVal onAjaxCallBack As Boolean, ByVal endOfPage As Boolean)
        ' A new GUID per call means the duplicate-key check never applies, so the same script
        ' registered twice runs twice.
        AddClientScript(Guid.NewGuid().ToString(), script, onFirstLoad, onPostBack, onAjaxCallBack, endOfPage)
    End Sub

    ''' <summary>
    ''' Registers a start-up script if the key is unique and handles ajax
    ''' </summary>
    ''' <param name="script">Script to register</param>
    ''' <param name="onFirstLoad">Determine to execute the script on firstload if not postback</param>
    ''' <param name="onPostBack">Determine if script should execute during postback</param>
    ''' <param name="onAjaxCallBack">Determine to execute the script only on ajax callback</param>
    Public Shared Sub AddClientScript(ByVal script As String, ByVal onFirstLoad As Boolean, ByVal onPostBack As Boolean, _
                                     ByVal onAjaxCallBack As Boolean)
        AddClientScript(Guid.NewGuid().ToString(), script, onFirstLoad, onPostBack, onAjaxCallBack, False)
    End Sub

    ''' <summary>
    ''' Registers a start-up script if the key is unique and handles ajax
    ''' </summary>
    ''' <param name="key">Unique key</param>
    ''' <param name="script">Script to register</param>
    ''' <param name="onFirstLoad">Determine to execute the script on firstload if not postback</param>
    ''' <param name="onPostBack">Determine if script should execute during postback</param>
    ''' <param name="onAjaxCallBack">Determine to execute the script only on ajax callback</param>
    ''' <param name="endOfPage">Determines if script is placed at end of page</param>
    Public Shared Sub AddClientScript(ByVal key As String, ByVal script As String, ByVal onFirstLoad As Boolean, _
                                      ByVal onPostBack As Boolean, ByVal onAjaxCallBack As Boolean, ByVal endOfPage As Boolean)
        'used in install area where we don't have an page object.
        If Page Is Nothing Then
            Return
        End If

        'is it still the first request?
        If Not Page.IsPostBack Then
            If onFirstLoad Then
                RegisterClientScriptBlock(key, script, endOfPage)
            End If
            'no, we have postbacks. 
        Else
            'is it an ajax/partial postback?
            If IsAjaxPostBack() And onAjaxCallBack Then
                ' The semicolon keeps this script from running into the next startup script when
                ' several are joined in one response.
                If Not script.Trim().EndsWith(COMMON_SEMICOLON) Then
                    script += COMMON_SEMICOLON
                End If
                ' Partial postbacks do not carry scripts registered through ClientScript, so they
                ' go through ScriptManager. The key argument is not used on this path. A fresh
                ' GUID means every call adds another copy.
                ScriptManager.RegisterStartupScript(Page, Page.[GetType](), Guid.NewGuid().ToString(), script, True)
            ElseIf onPostBack Then
                'common, full postback
                RegisterClientScriptBlock(key, script, endOfPage)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escapes a string used in javascript
    ''' </summary>
    ''' <param name="value">String to escape</param>
    ''' <returns>Escaped string</returns>
    Public Shared Function EscapeJavaScriptString(ByVal value As String) As String
        'escape null
        value = value.Replace(ConstantScripting.Null, ConstantScripting.BackSlashChar + ConstantScripting.Null)

        'escape backslash
        value = value.Replace(ConstantScripting.BackSlashChar, ConstantScripting.BackSlashChar + ConstantScripting.BackSlashChar)
        'escape quotes
        value = value.Replace(ConstantScripting.Apostrophe, ConstantScripting.BackSlashChar + ConstantScripting.Apostrophe)
        value = value.Replace(ConstantScripting.Quote, ConstantScripting.BackSlashChar + ConstantScripting.Quote)
        'escape line break
        value = value.Replace(Environment.NewLine, ConstantScripting.BackSlashCharN)
        ' Environment.NewLine is replaced before RNChar, so on Windows each CR LF pair is already
        ' BackSlashCharN before the single-character pass. Each Replace works on the output of the
        ' one before it, and a value of Nothing throws NullReferenceException.
        value = value.Replace(ConstantScripting.RNChar, ConstantScripting.BackSlashCharN)

        'once escaped, output
        Return _
            value.Replace(ConstantScripting.BackSlashCharNull, ConstantScripting.BackSlashCharNull + ConstantScripting.BackSlashChar + ConstantScripting.BackSlashCharNull) _
                .Replace(ConstantScripting.BackSlashChar + ConstantScripting.BackSlashChar, ConstantScripting.BackSlashPlusBackSlash) _
                .Replace(ConstantScripting.BackSlashApostrophe, ConstantScripting.BackSlashPlusApostrophe) _
                .Replace(ConstantScripting.BackSlashQuote, ConstantScripting.BackSlashPlusQuote) _
                .Replace(ConstantScripting.BackSlashCharN, ConstantScripting.BackSlashChar + ConstantScripting.BackSlashCharN)
    End Function

    ''' <summary>
    ''' Deserializes an array object into a keyvalue pairs
    ''' array look sample: ({"key1":"value","key2":"value2"})
    ''' </summary>
    ''' <param name="jsarray"></param>
    ''' <returns></returns>
    Public Shared Function DeserializeJsonArray(jsarray As String) As Dictionary(Of String, Object)
        Dim ser As New System.Web.Script.Serialization.JavaScriptSerializer()
        ' DeserializeObject returns a Dictionary only for a JSON object. A top-level JSON array
        ' becomes an Object array, and the cast throws InvalidCastException.
        Return DirectCast(ser.DeserializeObject(jsarray), Dictionary(Of String, Object))
    End Function

    ''' <summary>
    ''' Returns the Trust Level Policy set in the Web.config file
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function GetCurrentTrustLevel() As AspNetHostingPermissionLevel
        Dim trustLevel As AspNetHostingPermissionLevel

        If Not System.Web.HttpContext.Current.Application(APPLICATION_TRUST_LEVEL) Is Nothing Then
            trustLevel = CType(System.Web.HttpContext.Current.Application(APPLICATION_TRUST_LEVEL),
                               AspNetHostingPermissionLevel)
        Else
            ' Levels are tried from highest to lowest, so the first Demand that succeeds is the
            ' effective level.
            Dim levels() As AspNetHostingPermissionLevel =
                    {
                     AspNetHostingPermissionLevel.Unrestricted,
                     AspNetHostingPermissionLevel.High,
                     AspNetHostingPermissionLevel.Medium,
                     AspNetHostingPermissionLevel.Low,
                     AspNetHostingPermissionLevel.Minimal
                    }

            For Each level As AspNetHostingPermissionLevel In levels
                Try
                    Dim permission As New AspNetHostingPermission(level)
                    permission.Demand()
                    ' The level is cached in Application state, shared by all requests. Concurrent
                    ' first calls may each compute it, and they store the same value.
                    System.Web.HttpContext.Current.Application(APPLICATION_TRUST_LEVEL) = level
                    trustLevel = level
                    Return trustLevel
                Catch ex As System.Security.SecurityException
                End Try
            Next
            ' None is not cached, so every call in that case runs the demands again.
            trustLevel = AspNetHostingPermissionLevel.None
        End If

        Return trustLevel
    End Function

    ''' <summary>
    ''' Returns an instance of HttpWorkerRequest for accessing low-level data, or Nothing
    ''' if the reference cannot be made possible.
    ''' </summary>
    ''' <returns>instance of HttpWorkerRequest for accessing low-level data, or Nothing</returns>
    Public Shared Function GetHttpWorkerRequest() As System.Web.HttpWorkerRequest
        ' HttpContext implements IServiceProvider. GetService returns Nothing when no worker
        ' request is available.
        Dim ServiceProvider As IServiceProvider = CType(System.Web.HttpContext.Current, IServiceProvider)
        Return CType(ServiceProvider.GetService(GetType(System.Web.HttpWorkerRequest)), System.Web.HttpWorkerRequest)
    End Function

    ''' <summary>
    ''' Displays a message to the user via javascript
    ''' </summary>
    ''' <param name="title">Title of the message</param>
    ''' <param name="msg">Message to display</param>
    ''' <param name="icon">Icon path</param>
    Public Shared Sub ShowMessage(ByVal title As String, ByVal msg As String, ByVal icon As String)
        ShowMessage(title, msg, icon, True)
    End Sub

    ''' <summary>
    ''' Displays a message to the user via javascript
    ''' </summary>
    ''' <param name="title">Title of the message</param>
    ''' <param name="msg">Message to display</param>
    ''' <param name="icon">Icon path</param>
    ''' <param name="htmlEncode">Determines if message should be html encoded before being displayed</param>
    Public Shared Sub ShowMessage(ByVal title As String, ByVal msg As String, ByVal icon As String, _
                            ByVal htmlEncode As Boolean)
        If htmlEncode Then
            ' The message is HTML-encoded before the JavaScript escaping. The title is never
            ' HTML-encoded.
            msg = System.Web.HttpUtility.HtmlEncode(msg)
        End If

        Dim script As String =
                String.Format(MiscellaneousFunctions, EscapeJavaScriptString(title),
                              EscapeJavaScriptString(msg),
                              icon)
        'We have to check the postback type here instead of using the page properties like IsAsyncPostBack or RadAjaxManager.IsAjaxRequest
        'because ShowMessage can be also called after the page-initialization lifecycle is over (e.g. during the page unload event)
        If IsAjaxPostBack() Then
            ' Scripts added here run after the AJAX response arrives, in the order they were
            ' added.
            Page.DefaultAjaxManager.ResponseScripts.Add(script)
        Else
            ' The key is fixed per page type, so in a full postback only the first ShowMessage of
            ' a request is registered; ASP.NET drops later registrations with the same type and
            ' key. The AJAX branch above adds every message.
            Page.ClientScript.RegisterStartupScript(Page.[GetType](), SolneZa_Showmessage,
                                                    String.Format(COMMON_SCRIPT_JAVASCRIPT_SHOWMESSAGE_BK, script),
                                                    True)
        End If
    End Sub


    ''' <summary>
    ''' Displays a message to the user via javascript using the previously set page title 
    ''' </summary>
    ''' <param name="msg">Message to display</param>
    ''' <param name="htmlEncode">Message must be html encoded before being displayed</param>
    Public Shared Sub ShowMessage(ByVal msg As String, ByVal htmlEncode As Boolean)
        ' GetCurrentPageTitle returns Nothing when no title was stored, and escaping Nothing
        ' throws NullReferenceException.
        ShowMessage(GetCurrentPageTitle(), msg, AppCenter_Helper_Icons_information_png, htmlEncode)
    End Sub

    ''' <summary>
    ''' Displays a message to the user via javascript using the previously set page title 
    ''' </summary>
    ''' <param name="msg">Message to display</param>
    Public Shared Sub ShowMessage(ByVal msg As String)
        ShowMessage(msg, True)
    End Sub

    ''' <summary>
    ''' Displays a message to the user via javascript using the previously set page title 
    ''' </summary>
    ''' <param name="msg">Message to display</param>
    ''' <param name="icon">Icon path</param>
    ''' <param name="htmlEncode">Message must be html encoded before being displayed</param>
    Public Shared Sub ShowMessage(ByVal msg As String, ByVal icon As String, ByVal htmlEncode As Boolean)
        ShowMessage(GetCurrentPageTitle(), msg, icon, htmlEncode)
    End Sub

    ''' <summary>
    ''' Displays a message to the user via javascript using the previously set page title
    ''' </summary>
    ''' <param name="msg">Message to display</param>
    ''' <param name="icon">Icon path</param>
    Public Shared Sub ShowMessage(ByVal msg As String, ByVal icon As String)
        ShowMessage(msg, icon, True)
    End Sub

    ''' <summary>
    ''' Handles the restriction of executing pages if demo mode is enabled
    ''' </summary>
    Public Shared Sub CheckDemoMode()
        If Session.IsAuthenticated() AndAlso Session.GetCurrentUser().DemoMode Then
            ' On Mono the restriction is an exception. Elsewhere Redirect ends the request with a
            ' thread abort.
            If SDK.Utility.IsMonoEnvironment() Then
                Throw New Exception(AdminCenter_DemoRestricted)
            Else
                Redirect(AdminCenter_Default_aspx)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks if the user is in demo mode
    ''' </summary>
    ''' <returns>Returns true if the user is in demo mode, otherwise return false</returns>
    Public Shared Function IsDemoMode() As Boolean
        Return Session.IsAuthenticated() AndAlso Session.GetCurrentUser().DemoMode
    End Function

    ''' <summary>
    ''' Checks if the browser asked for a refresh. Should check this if ShowMessage was called and
    ''' has been preventing a timed refresh from happening.
    ''' </summary>
    ''' <returns>Returns true if forced by browser refresh</returns>
    Public Shared Function BrowserRequestedRefresh() As Boolean
        With System.Web.HttpContext.Current.Request
            'IE8 uses Max-Age = 0
            If Not .Headers(Cache_Control) Is Nothing AndAlso
               (.Headers(Cache_Control) = Cache_MaxAge0 _
                Or .Headers(Cache_Control) = Cache_NoCache) Then
                Return True
            End If
        End With

        Return False
    End Function

End Class
