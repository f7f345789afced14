' Manages web logins on top of ASP.NET forms authentication. Authenticate checks the ban list, the
' user name or email, login rules, the password, suspension, maintenance mode and an optional
' one-time code. It then issues an encrypted forms ticket whose user data carries a per-user key.
' On later requests IsAuthenticated and GetCurrentUser rebuild the user from the ticket name,
' which is the UserId, and cache it for the request, while CookieLogin,
' RegisterCurrentUserToSession and VerifyUserKey compare the ticket's key with the key stored on
' the user and log out on a mismatch. State is shared through session values, several cookies and
' a PageLoadVariables entry, and most public entry points throw NotSupportedException outside a
' web environment.
Imports System.Text
Imports System.Web
Imports System.Web.Security
Imports System.Web.SessionState
Imports SolneZa.Interfaces.Logging
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security

''' <summary>
''' Holds only shared members and nested types, so it is used without an instance; per-request state
''' is kept in the current HttpContext, its session, its cookies and Utility.PageLoadVariables.
''' </summary>
Public Class Session

    ''' <summary>
    ''' Logout
    ''' </summary>
    Public Shared Sub LogOut()

        ' Throws outside a web environment because every step below reads the current HttpContext.
        If Not SolneZa.SDK.Utility.IsWebEnvironment Then
            Throw New NotSupportedException(My.Resources.OnlySupportWeb)
        End If

        ' Security Log
        If Not SolneZa.SDK.Session.GetCurrentUser() Is Nothing Then
            ' The logout entry is written only when a current user resolves, and it names that
            ' user and the client IP.
            LogManager.Write(String.Format(My.Resources.UserLogout, SolneZa.SDK.Session.GetCurrentUser().UserName, My.Resources.From, SolneZa.SDK.Utility.GetWebClientIp()), LogType.Security)
        End If

        ' Cookies are cleared only for an authenticated request; SignOut drops the forms ticket,
        ' and the two SetCookieValue calls then overwrite the forms cookie and the user key cookie
        ' with empty values.
        If IsAuthenticated() Then
            FormsAuthentication.SignOut()

            ' Set the cookie to be empty
            Utility.SetCookieValue(FormsAuthentication.FormsCookieName, String.Empty, True)
            Utility.SetCookieValue(My.Resources.UserKey, String.Empty, True)
        End If

    End Sub

    ''' <summary>
    ''' Authenticate
    ''' </summary>
    Public Shared Function Authenticate(userName As String, password As String, remember As Boolean) As LoginResponse

        ' Passes an empty two-step code, so a user who requires two-step verification always gets
        ' LoginResponse.TwoStep back from this overload.
        Return Authenticate(userName, password, String.Empty, remember)

    End Function

    ''' <summary>
    ''' Authenticate
    ''' </summary>
    Public Shared Function Authenticate(userName As String, password As String, twoStepCode As String, remember As Boolean) As LoginResponse

        ' The ban check runs before the web-environment and argument checks, so a banned IP gets
        ' Banned even for an empty user name.
        If Network.IsBannedIp(SolneZa.SDK.Utility.GetWebClientIp) Then
            Return LoginResponse.Banned
        End If

        ' Supplies IsAllowedToLogin, which gates each found user against the client IP below.
        Dim securityConfig As New SecurityConfig

        If Not SolneZa.SDK.Utility.IsWebEnvironment() Then
            Throw New NotSupportedException(My.Resources.OnlySupportWeb)
        End If

        If String.IsNullOrEmpty(userName) Then
            Throw New ArgumentNullException(My.Resources.CannotLoginEmptyUser)
        End If

        ' Only a null password throws; an empty string goes on to ComparePassword like any other
        ' value.
        If IsNothing(password) Then
            Throw New ArgumentNullException(My.Resources.CannotLoginEmptyPass)
        End If

        If securityConfig Is Nothing Then
            Throw New ArgumentNullException(My.Resources.ArgumentSecurityConfig)
        End If

        Dim currentUser As User = Nothing
        Dim isEmailAddress As Boolean = False

        ' A string that passes the user name rule is looked up by user name; otherwise a string
        ' that passes the email rule is looked up by email; anything else leaves currentUser
        ' Nothing.
        If User.IsValidUserName(userName) Then
            currentUser = User.GetUserByUserName(userName, True)
        ElseIf User.IsValidEmail(userName) Then
            ' Exactly one matching account is used and marks the login as by email. More than one
            ' match returns WrongUser and counts as an invalid login. No match leaves currentUser
            ' Nothing and falls into the failure branch.
            Dim users As ObjectList = User.GetUsersByEmail(userName)
            If users IsNot Nothing Then
                If users.Count = 1 Then
                    currentUser = users.Item(0)
                    isEmailAddress = True
                ElseIf users.Count > 1 Then
                    Network.RegisterInvalidLogin(SolneZa.SDK.Utility.GetWebClientIp)
                    Return LoginResponse.WrongUser
                End If
            End If
        End If

        If Not currentUser Is Nothing Then

            ' A user refused by IsAllowedToLogin for this IP gets WrongPassword, the same response
            ' as a bad password, and the password is never compared.
            If Not securityConfig.IsAllowedToLogin(currentUser, SolneZa.SDK.Utility.GetWebClientIp()) Then
                Network.RegisterInvalidLogin(SolneZa.SDK.Utility.GetWebClientIp)
                Return LoginResponse.WrongPassword
            End If

        End If

        ' The success branch needs both a found user and a matching password; every other case
        ' goes to the Else branch, which returns WrongPassword whether the user was missing or the
        ' password was wrong.
        If Not IsNothing(currentUser) AndAlso currentUser.ComparePassword(password) Then

            'Check if the user is disabled or the site is in maintenance mode

            If currentUser.Status = UserStatus.Suspended Then
                ' Suspension is checked only after the password matched, so only a caller with the
                ' right password ever sees DisabledUser; LogOut first clears any ticket already
                ' present.
                LogOut()
                ' Security Log
                LogManager.Write(String.Format(My.Resources.UserDisabledFailLogin, currentUser.UserName, My.Resources.From, SolneZa.SDK.Utility.GetWebClientIp()), LogType.InvalidLogin)
                ' Register the invalid login
                Network.RegisterInvalidLogin(SolneZa.SDK.Utility.GetWebClientIp)
                Return LoginResponse.DisabledUser
            End If

            If SolneZa.SDK.Utility.IsWebMaintenanceMode Then

                ' In maintenance mode, Admin users and SubAdmin users whose OwnerId is not 2 are
                ' logged out and refused; every other user type carries on.
                If currentUser.UserType = UserType.Admin OrElse (currentUser.UserType = UserType.SubAdmin And Not currentUser.OwnerId = 2) Then
                    LogOut()
                    Return LoginResponse.MaintenanceMode
                End If

            End If

            If currentUser.RequiresTwoStepVerification Then
                ' When no code is given, TwoStep is returned before any session value, cookie or
                ' log entry is written, so the caller must call again with the code.
                If String.IsNullOrEmpty(twoStepCode) Then
                    Return LoginResponse.TwoStep
                Else
                    ' The secret stored on the user is checked against the supplied code by the
                    ' one-time password helper; a wrong code counts as an invalid login for this
                    ' IP.
                    If Not SolneZa.Helper.TwoFactor.TimeBasedOneTimePassword.IsValid(currentUser.TwoStepVerificationSecret, twoStepCode, 1) Then
                        Network.RegisterInvalidLogin(SolneZa.SDK.Utility.GetWebClientIp)
                        Return LoginResponse.WrongTwoStepCode
                    End If
                End If
            End If

            If (System.Web.HttpContext.Current.Session IsNot Nothing) Then
                ' These values are read from the user as loaded, before SetLastLogin runs below,
                ' so the session keeps the previous login time and IP that GetLastLogin and
                ' GetLastLoginIp return later; the block is skipped when the request has no
                ' session.
                System.Web.HttpContext.Current.Session(My.Resources.SessionLastLoginUtc) = currentUser.LastLoginUtc
                System.Web.HttpContext.Current.Session(My.Resources.SessionLastLoginIp) = currentUser.LastLoginIp
                System.Web.HttpContext.Current.Session(My.Resources.SessionLoginIp) = SolneZa.SDK.Utility.GetWebClientIp
                System.Web.HttpContext.Current.Session(My.Resources.SessionSavedUserName) = currentUser.UserName
                System.Web.HttpContext.Current.Session(My.Resources.SessionUserId) = currentUser.UserId
                System.Web.HttpContext.Current.Session(My.Resources.SessionId) = System.Web.HttpContext.Current.Session.SessionID
            End If

            ' If the new login time and IP cannot be saved, the attempt is undone with LogOut,
            ' logged, counted as invalid and reported as WrongPassword.
            If Not currentUser.SetLastLogin(GetUserIP, Now) Then
                LogOut()
                ' Security Log
                LogManager.Write(String.Format(My.Resources.LoginSaveFailed, currentUser.UserName, My.Resources.From, SolneZa.SDK.Utility.GetWebClientIp()), LogType.InvalidLogin)
                ' Register the invalid login
                Network.RegisterInvalidLogin(SolneZa.SDK.Utility.GetWebClientIp)
                Return LoginResponse.WrongPassword
            End If

            ' Add the authorization cookie
            Dim authCookie As HttpCookie = FormsAuthentication.GetAuthCookie(CStr(currentUser.UserId), remember)

            ' The user key is created once per user as a new GUID and saved. Its copy in the
            ' ticket is what RegisterCurrentUserToSession and VerifyUserKey compare against, so
            ' changing the stored key makes every ticket issued with the old key fail those
            ' checks.
            If currentUser.CustomFields(My.Resources.UserKeyFieldName) Is Nothing Then
                currentUser.CustomFields(My.Resources.UserKeyFieldName) = Guid.NewGuid.ToString()
                currentUser.SaveAppDataColumn()
            End If

            Dim formsAuthenticationCookieData As New FormsAuthenticationCookieData
            ' This user data is serialized by FormsAuthenticationCookieData.ToString as key>value
            ' lines, so values must not contain a line feed.
            formsAuthenticationCookieData(My.Resources.LastLoginUtc) = currentUser.LastLoginUtc.ToString
            formsAuthenticationCookieData(My.Resources.LastLoginIp) = currentUser.LastLoginIp
            formsAuthenticationCookieData(My.Resources.UserKey) = CStr(currentUser.CustomFields(My.Resources.UserKeyFieldName))
            formsAuthenticationCookieData(My.Resources.SessionUserId) = CStr(currentUser.UserId)

            ' GetAuthCookie builds a ticket whose name is the UserId text, which GetCurrentUser
            ' later turns back into a number with CInt; the ticket is decrypted here only so its
            ' fields can be copied into a new ticket that also carries the user data.
            Dim existingTicket As FormsAuthenticationTicket = FormsAuthentication.Decrypt(authCookie.Value)

            ' A remembered login expires 15 days from now, for example noon on the 1st becomes
            ' noon on the 16th; otherwise the expiration chosen by GetAuthCookie is kept.
            Dim newTicket As FormsAuthenticationTicket = New FormsAuthenticationTicket(existingTicket.Version,
                                                                                       existingTicket.Name,
                                                                                       existingTicket.IssueDate,
                                                                                       CDate(IIf(remember, Now.AddDays(15), existingTicket.Expiration)),
                                                                                       existingTicket.IsPersistent,
                                                                                       formsAuthenticationCookieData.ToString)
            authCookie.Value = FormsAuthentication.Encrypt(newTicket)

            ' Without remember the cookie's Expires becomes the default date, which makes it a
            ' browser-session cookie; with remember it matches the ticket's 15 days. Both only
            ' apply when a session exists.
            If Not remember Then
                If (System.Web.HttpContext.Current.Session IsNot Nothing) Then
                    authCookie.Expires = Nothing
                End If
            Else
                If (System.Web.HttpContext.Current.Session IsNot Nothing) Then
                    authCookie.Expires = Now.AddDays(15)
                End If
            End If

            ' Runs the AccountLogin module command with a success flag; the client IP text must
            ' parse as an IP address or Parse throws before the cookie is added.
            currentUser.ExecuteModuleCommand("AccountLogin", Net.IPAddress.Parse(SolneZa.SDK.Utility.GetWebClientIp), True)

            ' Add the cookie to the response
            System.Web.HttpContext.Current.Response.Cookies.Add(authCookie)

            ' Caching the user for this request lets GetCurrentUser return it without another
            ' lookup.
            Utility.PageLoadVariables(My.Resources.HttpCurrentUserItem) = currentUser

            ' Replacing HttpContext.User makes IsAuthenticated true for the rest of this request,
            ' since the new cookie is only read back on the next request.
            System.Web.HttpContext.Current.User = New System.Security.Principal.GenericPrincipal(New FormsIdentity(newTicket), Nothing)

            ' Security Log
            LogManager.Write(String.Format(My.Resources.UserSuccessLogin, currentUser.UserName, My.Resources.From, SolneZa.SDK.Utility.GetWebClientIp()), LogType.Security)

            ' Stores the UserId as Base64 of its text in the default encoding; for example, UserId
            ' 42 gives the bytes of "42" and the value "NDI=".
            Utility.SetCookieValue(My.Resources.SessionCookieName, Convert.ToBase64String(Text.Encoding.Default.GetBytes(CStr(currentUser.UserId))), False)

            ' The user name cookie remembers what the user typed: the email address for an email
            ' login, otherwise the account's user name. It is written only when it differs from
            ' the current value.
            If isEmailAddress Then
                If Not Utility.GetCookieValue(My.Resources.UserNameCookieName) = userName Then
                    Utility.SetCookieValue(My.Resources.UserNameCookieName, userName)
                End If
            Else
                If Not Utility.GetCookieValue(My.Resources.UserNameCookieName) = currentUser.UserName Then
                    Utility.SetCookieValue(My.Resources.UserNameCookieName, currentUser.UserName)
                End If
            End If

            ' Clears the cached user information keyed by UserId and creation date, with colons
            ' replaced by dashes so that a time such as 10:30:00 becomes 10-30-00 in the key.
            Cache.DeleteValueFromCache(String.Format(My.Resources.UserInformationCacheKey, currentUser.UserId, currentUser.CreatedOn.ToString.Replace(":"c, "-"c)))

            ' Only a fully successful login registers a valid login for the IP, after all cookies
            ' and logs are written.
            Network.RegisterValidLogin(SolneZa.SDK.Utility.GetWebClientIp)
            Return LoginResponse.Authenticated

        Else

            ' Every failure first clears any existing ticket, then fires AccountLogin with a
            ' failure flag, logs and counts an invalid login.
            LogOut()

            ' Security Log
            If currentUser Is Nothing Then
                ' When no account matched, a blank User carrying only the typed name is built so
                ' the module command can still run for the failure.
                currentUser = New User
                ' Setting the name may throw for some input; the exception is swallowed so the
                ' failure is still reported.
                Try : currentUser.UserName = userName : Catch : End Try
                currentUser.ExecuteModuleCommand("AccountLogin", Net.IPAddress.Parse(SolneZa.SDK.Utility.GetWebClientIp), False)
                LogManager.Write(String.Format(My.Resources.UserNotFoundFailLogin, userName, My.Resources.From, SolneZa.SDK.Utility.GetWebClientIp()), LogType.InvalidLogin)
            Else
                currentUser.ExecuteModuleCommand("AccountLogin", Net.IPAddress.Parse(SolneZa.SDK.Utility.GetWebClientIp), False)
                LogManager.Write(String.Format(My.Resources.WrongPass, currentUser.UserName, My.Resources.From, SolneZa.SDK.Utility.GetWebClientIp()), LogType.InvalidLogin)
            End If

            ' Register the invalid login
            Network.RegisterInvalidLogin(SolneZa.SDK.Utility.GetWebClientIp)

            Return LoginResponse.WrongPassword
        End If

    End Function

    ''' <summary>
    ''' Check if the current user is authenticated
    ''' </summary>
    Public Shared Function IsAuthenticated() As Boolean

        If Not SolneZa.SDK.Utility.IsWebEnvironment() Then
            Throw New NotSupportedException(My.Resources.OnlySupportWeb)
        End If

        ' Depends only on HttpContext.User, which forms authentication fills from the ticket and
        ' Authenticate replaces directly, so it is true in the same request as a successful login.
        Return HttpContext.Current.User IsNot Nothing AndAlso HttpContext.Current.User.Identity.IsAuthenticated

    End Function

    ''' <summary>
    ''' Gets the current user
    ''' </summary>
    Public Shared Function GetCurrentUser() As User
        ' Passes False so the session checks, the possible redirect and the user key registration
        ' in the private overload apply.
        Return GetCurrentUser(False)
    End Function

    ''' <summary>
    ''' Gets the current user
    ''' </summary>
    Private Shared Function GetCurrentUser(ByVal ignoreSession As Boolean) As User

        If Not SolneZa.SDK.Utility.IsWebEnvironment() Then
            Throw New NotSupportedException(My.Resources.OnlySupportWeb)
        End If

        If IsAuthenticated() Then

            ' Set only when the session can be written or is not in-process, and read after the
            ' user is built, so the user key check runs at most once per request.
            Dim registerSession As Boolean = False

            If Not System.Web.HttpContext.Current.Session Is Nothing Then

                If ignoreSession = False Then

                    If Not System.Web.HttpContext.Current.Session.IsReadOnly _
                        Or Not System.Web.HttpContext.Current.Session.Mode = SessionStateMode.InProc Then
                        registerSession = True
                    Else
                        ' For a read-only in-process session, a missing login time causes a
                        ' redirect to Default.aspx carrying the current URL. A year of 1 matches
                        ' the default Date value and only applies on pages other than default and
                        ' the two-step page. A year of 1900 is the fallback of GetLastLogin and
                        ' only applies to requests whose content type does not mention json.
                        If ((Utility.Page IsNot Nothing AndAlso
                             Not Utility.GetCurrentPageName(True).ToLower.Equals("default") AndAlso
                             Not Utility.GetCurrentPageName(True).ToLower.Equals(My.Resources.TwoStepFile) AndAlso
                             GetLastLogin().Year = 1)) _
                        Or (GetLastLogin().Year = 1900 AndAlso System.Web.HttpContext.Current.Request.ContentType.IndexOf("json") = -1) Then
                            Utility.Redirect("Default.aspx?returnUrl=" & HttpUtility.UrlEncode(System.Web.HttpContext.Current.Request.RawUrl))
                        End If
                    End If

                End If

                ' A user already cached in this request is returned before any registration, so
                ' later calls in the same request skip both the lookup and the user key check.
                If Utility.PageLoadVariables IsNot Nothing _
                    AndAlso Utility.PageLoadVariables.ContainsKey(My.Resources.HttpCurrentUserItem) Then
                    Return CType(Utility.PageLoadVariables(My.Resources.HttpCurrentUserItem), User)
                End If

            End If

            Dim currentUser As New User
            ' SkipSecurityCheck is set before Find, and UserId comes from the ticket name, so a
            ' non-numeric name makes CInt throw.
            currentUser.SkipSecurityCheck = True
            currentUser.UserId = CInt(System.Web.HttpContext.Current.User.Identity.Name)
            currentUser.Find()

            If Not Utility.PageLoadVariables Is Nothing Then
                Utility.PageLoadVariables(My.Resources.HttpCurrentUserItem) = currentUser
            End If

            ' RegisterCurrentUserToSession may log out and redirect when the ticket's user key
            ' does not match the stored one.
            If registerSession Then
                RegisterCurrentUserToSession(currentUser)
            End If

            Return currentUser

        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Retrieves the ip of the user
    ''' </summary>
    Public Shared Function GetUserIP() As String

        If Not SolneZa.SDK.Utility.IsWebEnvironment() Then
            Throw New NotSupportedException(My.Resources.OnlySupportWeb)
        End If

        Return SolneZa.SDK.Utility.GetWebClientIp()

    End Function

    ''' <summary>
    ''' Retrieves the user's last login
    ''' </summary>
    Public Shared Function GetLastLogin() As DateTime

        If Not SolneZa.SDK.Utility.IsWebEnvironment() Then
            Throw New NotSupportedException(My.Resources.OnlySupportWeb)
        End If

        If Not IsAuthenticated() Then
            ' January 1, 1900 is the sentinel for an unauthenticated or unreadable last login, and
            ' GetCurrentUser's redirect test looks for it.
            Return #1/1/1900#
        End If

        Try
            ' A stored time with no kind is taken as UTC before conversion, so a stored 12:00 is
            ' read as 12:00 UTC and then shifted to the current time zone; any failure, such as a
            ' missing session, returns the 1900 sentinel.
            Dim result As Date = CDate(System.Web.HttpContext.Current.Session(My.Resources.SessionLastLoginUtc))
            If (result.Kind = DateTimeKind.Unspecified) Then
                result = DateTime.SpecifyKind(result, DateTimeKind.Utc)
            End If
            Return Misc.Dates.UniversalTimeToCurrentTimeZone(result)
        Catch
            Return New DateTime(1900, 1, 1)
        End Try

    End Function

    ''' <summary>
    ''' Retrieves the ip of the user's last login
    ''' </summary>
    Public Shared Function GetLastLoginIp() As String

        If Not SolneZa.SDK.Utility.IsWebEnvironment() Then
            Throw New NotSupportedException(My.Resources.OnlySupportWeb)
        End If

        If Not IsAuthenticated() Then
            Return String.Empty
        End If

        ' CStr of a missing session value yields Nothing, which the check below turns into an
        ' empty string.
        Dim lastLoginIp As String = CStr(System.Web.HttpContext.Current.Session(My.Resources.SessionLastLoginIp))

        If String.IsNullOrEmpty(lastLoginIp) Then
            Return String.Empty
        Else
            Return lastLoginIp
        End If

    End Function

    ''' <summary>
    ''' Retrieves the last login's username
    ''' </summary>
    Public Shared Function GetSavedUserName() As String

        If Not SolneZa.SDK.Utility.IsWebEnvironment() Then
            Throw New NotSupportedException(My.Resources.OnlySupportWeb)
        End If

        ' Reads the user name cookie that Authenticate and CookieLogin write, so it holds either
        ' the last typed email or the user name.
        Return Utility.GetCookieValue(My.Resources.UserNameCookieName)

    End Function

    ''' <summary>
    ''' Perform a login using the session cookie (if not logged in already)
    ''' </summary>
    Public Shared Sub CookieLogin()

        ' Only acts when a forms ticket already authenticates the request; otherwise nothing
        ' happens.
        If IsAuthenticated() Then
            ' Get an instance of the current user already logged in
            Dim currentUser As User = GetCurrentUser(True)
            Dim securityConfig As New SecurityConfig

            ' The user was fetched with ignoreSession True, which skips the redirect and key
            ' registration in GetCurrentUser; the login rules are then rechecked for the current
            ' IP, and a refusal logs out and redirects with SessionExpired.
            If Not securityConfig.IsAllowedToLogin(currentUser, SolneZa.SDK.Utility.GetWebClientIp()) Then
                LogOut()
                Utility.Redirect("Default.aspx?SessionExpired=true")
            End If

            ' Checks that the user key in the ticket still matches the stored key, which ends
            ' sessions whose key was changed elsewhere.
            RegisterCurrentUserToSession(currentUser)

            If SolneZa.SDK.Utility.IsWebMaintenanceMode Then

                ' Uses the same maintenance rule as Authenticate, and any returnUrl query value is
                ' forwarded URL-encoded to Default.aspx.
                If currentUser.UserType = UserType.Admin OrElse (currentUser.UserType = UserType.SubAdmin And Not currentUser.OwnerId = 2) Then
                    LogOut()

                    If System.Web.HttpContext.Current.Request.QueryString("returnUrl") Is Nothing Then
                        Utility.Redirect("Default.aspx?MaintenanceMode=true")
                    Else
                        Utility.Redirect(String.Format("Default.aspx?MaintenanceMode=true&ReturnUrl={0}", HttpUtility.UrlEncode(System.Web.HttpContext.Current.Request.QueryString("returnUrl"))))
                    End If

                    ' Leaving here skips the session writes and the last-login update for the
                    ' refused user.
                    Exit Sub
                End If

            End If

            ' Unlike Authenticate, SessionUserId is not written here.
            System.Web.HttpContext.Current.Session(My.Resources.SessionLastLoginUtc) = currentUser.LastLoginUtc
            System.Web.HttpContext.Current.Session(My.Resources.SessionLastLoginIp) = currentUser.LastLoginIp
            System.Web.HttpContext.Current.Session(My.Resources.SessionLoginIp) = SolneZa.SDK.Utility.GetWebClientIp
            System.Web.HttpContext.Current.Session(My.Resources.SessionSavedUserName) = currentUser.UserName
            System.Web.HttpContext.Current.Session(My.Resources.SessionId) = System.Web.HttpContext.Current.Session.SessionID

            ' The cookie is reset to the user name only when it matches neither the user name nor
            ' either email address, with the email comparisons ignoring case, so an email typed at
            ' login is kept.
            If Not Utility.GetCookieValue(My.Resources.UserNameCookieName) = currentUser.UserName _
                   AndAlso Not Utility.GetCookieValue(My.Resources.UserNameCookieName).ToLower = currentUser.Email1.ToLower _
                   AndAlso Not Utility.GetCookieValue(My.Resources.UserNameCookieName).ToLower = currentUser.Email2.ToLower Then
                Utility.SetCookieValue(My.Resources.UserNameCookieName, currentUser.UserName)
            End If

            'Security Log
            If currentUser.SetLastLogin(GetUserIP, Now) Then
                ' The login is logged only when SetLastLogin succeeds. On the Logout page the user
                ' goes to returnUrl only if IsLocalUrl accepts it, otherwise to the home page.
                LogManager.Write(String.Format(My.Resources.UserSuccessLogin, currentUser.UserName, My.Resources.From, SolneZa.SDK.Utility.GetWebClientIp()), LogType.Security)
                If Utility.GetCurrentPageName(True).Equals("Logout", StringComparison.OrdinalIgnoreCase) Then
                    If System.Web.HttpContext.Current.Request.QueryString("returnUrl") Is Nothing _
                        OrElse Not IsLocalUrl(System.Web.HttpContext.Current.Request.QueryString("returnUrl")) Then
                        Utility.RedirectToHomePage()
                    Else
                        Utility.Redirect(System.Web.HttpContext.Current.Request.QueryString("returnUrl"))
                    End If
                End If
            Else
                ' A failed last-login save ends the session rather than leaving it half
                ' registered.
                LogOut()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Checks that a url points to a page on this site
    ''' </summary>
    Private Shared Function IsLocalUrl(ByVal url As String) As Boolean

        ' Rejects null or empty input, and any control character such as a carriage return, line
        ' feed or tab.
        If String.IsNullOrEmpty(url) Then
            Return False
        End If

        For Each c As Char In url
            If Char.IsControl(c) Then
                Return False
            End If
        Next

        Dim trimmed As String = url.TrimStart()

        ' After trimming leading whitespace, forms that begin with a backslash, two slashes or
        ' slash-backslash are refused, so "//example.com" returns False.
        If trimmed.StartsWith("\") OrElse trimmed.StartsWith("//") OrElse trimmed.StartsWith("/\") Then
            Return False
        End If

        Dim parsed As Uri = Nothing
        Return Uri.TryCreate(trimmed, UriKind.Relative, parsed)

    End Function

    ''' <summary>
    ''' Register the user to the session
    ''' </summary>
    Private Shared Sub RegisterCurrentUserToSession(ByVal currentUser As User)

        ' A user with no stored key cannot be matched against a ticket, so the session is ended as
        ' expired.
        If currentUser.CustomFields(My.Resources.UserKeyFieldName) Is Nothing Then
            LogOut()
            Utility.Redirect("Default.aspx?SessionExpired=true")
        Else

            Dim httpCookie As HttpCookie = System.Web.HttpContext.Current.Request.Cookies.Get(FormsAuthentication.FormsCookieName)

            If httpCookie Is Nothing Then
                ' Falls back to the response cookies so a ticket issued earlier in this same
                ' request, as Authenticate does, is also found.
                httpCookie = System.Web.HttpContext.Current.Response.Cookies.Get(FormsAuthentication.FormsCookieName)
            End If

            If httpCookie Is Nothing Then
                LogOut()
                Utility.Redirect("Default.aspx?SessionExpired=true")
            Else
                ' A mismatch between the ticket's user key and the stored key logs out and
                ' redirects with SessionExpired.
                If Not GetFormsAuthenticationCookieValue(My.Resources.UserKey) = CStr(currentUser.CustomFields(My.Resources.UserKeyFieldName)) Then
                    LogOut()
                    Utility.Redirect("Default.aspx?SessionExpired=true")
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Compares the stored user key with the one in the forms ticket. The check is skipped when
    ''' either is empty, and a mismatch logs out and redirects to the forms login URL with the
    ''' current URL as returnUrl.
    ''' </summary>
    Public Shared Sub VerifyUserKey()

        If IsAuthenticated() Then
            Dim dbKey As String = CStr(GetCurrentUser.CustomFields(My.Resources.UserKeyFieldName))
            Dim cookieKey As String = GetFormsAuthenticationCookieValues()(My.Resources.UserKey)

            If (Not String.IsNullOrEmpty(cookieKey) And Not String.IsNullOrEmpty(dbKey)) Then
                If Not dbKey = cookieKey Then
                    LogOut()
                    Utility.Redirect(String.Format("{0}?returnUrl={1}", FormsAuthentication.LoginUrl, HttpUtility.UrlEncode(System.Web.HttpContext.Current.Request.RawUrl)))
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rewrites the request's forms ticket so its user data carries the user's current stored key,
    ''' then sends the cookie back in the response, letting the current browser pass later key
    ''' checks after the key changed.
    ''' </summary>
    Public Shared Sub UpdateUserKey()

        Dim httpCookie As HttpCookie = System.Web.HttpContext.Current.Request.Cookies.Get(FormsAuthentication.FormsCookieName)
        Dim existingTicket As FormsAuthenticationTicket = FormsAuthentication.Decrypt(httpCookie.Value)
        Dim formsAuthenticationCookieData As New FormsAuthenticationCookieData(existingTicket.UserData)
        formsAuthenticationCookieData(My.Resources.UserKey) = CStr(GetCurrentUser.CustomFields(My.Resources.UserKeyFieldName))

        ' A persistent ticket and its cookie get a fresh 15-day expiration; a non-persistent
        ' ticket keeps its expiration, and its cookie stays a browser-session cookie.
        If existingTicket.IsPersistent Then
            Dim newTicket As FormsAuthenticationTicket = New FormsAuthenticationTicket(existingTicket.Version,
                                                                                       existingTicket.Name,
                                                                                       existingTicket.IssueDate,
                                                                                       Now.AddDays(15),
                                                                                       existingTicket.IsPersistent,
                                                                                       formsAuthenticationCookieData.ToString)
            httpCookie.Value = FormsAuthentication.Encrypt(newTicket)
            httpCookie.Expires = Now.AddDays(15)
        Else
            Dim newTicket As FormsAuthenticationTicket = New FormsAuthenticationTicket(existingTicket.Version,
                                                                                       existingTicket.Name,
                                                                                       existingTicket.IssueDate,
                                                                                       existingTicket.Expiration,
                                                                                       existingTicket.IsPersistent,
                                                                                       formsAuthenticationCookieData.ToString)
            httpCookie.Value = FormsAuthentication.Encrypt(newTicket)
            httpCookie.Expires = Nothing
        End If


        System.Web.HttpContext.Current.Response.Cookies.Add(httpCookie)
    End Sub

    ''' <summary>
    ''' Finds the forms cookie in the request or, failing that, the response, and returns its
    ''' decrypted user data. A missing cookie, an empty value or a caught ArgumentException,
    ''' NullReferenceException or HttpException all give Nothing.
    ''' </summary>
    Public Shared Function GetFormsAuthenticationCookieValues() As FormsAuthenticationCookieData

        Try
            Dim cookie As HttpCookie = System.Web.HttpContext.Current.Request.Cookies.Get(FormsAuthentication.FormsCookieName)

            If cookie Is Nothing Then
                cookie = System.Web.HttpContext.Current.Response.Cookies.Get(FormsAuthentication.FormsCookieName)
            End If

            If cookie Is Nothing Then
                Return Nothing
            End If

            If String.IsNullOrEmpty(cookie.Value) Then
                Return Nothing
            End If

            Dim ticket As FormsAuthenticationTicket = FormsAuthentication.Decrypt(cookie.Value)
            Return New FormsAuthenticationCookieData(ticket.UserData)
        Catch quick As ArgumentException
            Return Nothing
        Catch quick As NullReferenceException
            Return Nothing
        Catch quick As HttpException
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Only HttpException is caught here; indexing the result of GetFormsAuthenticationCookieValues
    ''' reads one key from the ticket user data.
    ''' </summary>
    Public Shared Function GetFormsAuthenticationCookieValue(ByVal key As String) As String

        Try
            Return GetFormsAuthenticationCookieValues()(key)
        Catch quick As HttpException
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Holds the ticket user data as keys and values, serialized as key&gt;value lines joined by
    ''' line feeds.
    ''' </summary>
    Public Class FormsAuthenticationCookieData

        ''' <summary>
        ''' Backs every key and value; the members use only its HasValue, Keys and Item.
        ''' </summary>
        Private _xmlFields As New XmlField

        Public Sub New()
        End Sub

        Public Sub New(ByVal source As String)

            ' Strips a leading "<xmldata>" marker followed by a carriage return and line feed, so
            ' that form parses like the plain one; a null source throws here.
            source = source.Replace("<xmldata>" & Chr(13) & Chr(10), String.Empty)

            If String.IsNullOrEmpty(source) Then
                Exit Sub
            End If

            ' Each line is split at its first ">", so "UserKey>abc>1" gives key "UserKey" and
            ' value "abc>1", while lines with no ">" are skipped.
            For Each v As String In source.Split(Chr(10))
                If Not String.IsNullOrEmpty(v) AndAlso Not v.IndexOf(">") = -1 Then
                    Dim key As String = v.Substring(0, v.IndexOf(">"))

                    Dim p As Integer = v.IndexOf(">") + 1

                    Dim value As String
                    ' A line ending in ">" gives an empty value rather than failing Substring.
                    If p < v.Length Then
                        value = v.Substring(p)
                    Else
                        value = String.Empty
                    End If

                    _xmlFields(key) = value
                End If
            Next

        End Sub

        Default Public Property Item(ByVal key As String) As String

            Get
                ' A missing key reads as an empty string, never Nothing, which is why callers
                ' compare results with String.IsNullOrEmpty or equality.
                If Not _xmlFields.HasValue(key) Then
                    Return String.Empty
                Else
                    Return CStr(_xmlFields.Item(key))
                End If
            End Get

            Set(ByVal value As String)
                _xmlFields.Item(key) = value
            End Set
        End Property

        Public ReadOnly Property HasValues As Boolean

            Get
                ' True once any key has been set or parsed.
                Return _xmlFields.Keys.Count > 0
            End Get

        End Property

        Public Overrides Function ToString() As String
            Dim result As New StringBuilder

            For Each v As String In _xmlFields.Keys

                If result.Length > 0 Then
                    result.Append(Chr(10))
                End If

                result.AppendFormat("{0}>{1}", v, _xmlFields.Item(v))
            Next

            Return result.ToString

        End Function
    End Class

    ''' <summary>
    ''' Values run from 1 without explicit numbers after DisabledUser, so inserting a member shifts
    ''' the numbers of every member after it.
    ''' </summary>
    Public Enum LoginResponse
        DisabledUser = 1
        WrongUser
        WrongPassword
        LicenseDisabled
        Authenticated
        MaintenanceMode
        TwoStep
        WrongTwoStepCode
        Banned
    End Enum

End Class
