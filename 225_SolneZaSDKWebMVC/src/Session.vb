' Handles forms-authentication sign-in, sign-out and session lookups for web requests, and throws
' NotSupportedException outside a web environment. Authenticate finds the user, applies the login
' rules, and builds an encrypted ticket whose user data holds the last login time, last login IP,
' a per-user key and the user id. It then caches the user in PageLoadVariables and sets
' HttpContext.User. GetCurrentUser, GetLastLogin and GetLastLoginIp read that state back, from the
' cache or from the ticket. UpdateUserKey rewrites the key inside the ticket, and VerifyUserKey
' compares it with the user's stored key, logging out on a mismatch.
Imports System
Imports System.Web
Imports System.Web.Security
Imports SolneZa.Interfaces.Logging
Imports SolneZa.SDK.Objects
Imports System.Linq

Public Class Session
#Region "Enumerations"
    ''' <summary>
    ''' Authenticate also returns WrongPassword when the IP check refuses the user or recording the
    ''' login fails, not only for a bad password.
    ''' </summary>
    Public Enum LoginResponse
        DisabledUser = 1
        WrongUser = 2
        WrongPassword = 3
        LicenseDisabled = 4
        Authenticated = 5
        MaintenanceMode = 6
    End Enum
#End Region

    Public Shared Sub LogOut()

        If Not SDK.Utility.IsWebEnvironment Then
            Throw New NotSupportedException(n.a(1787468856))
        End If

        If SDK.Session.GetCurrentUser IsNot Nothing Then
            LogManager.Write(String.Format(n.a(1787477908), SDK.Session.GetCurrentUser.UserName, n.a(1787478000), HttpContext.Current.Request.UserHostAddress), LogType.Security)
        End If

        ' Cookies are cleared only when the current principal is authenticated. During a failed
        ' Authenticate call, that principal comes from the incoming request.
        If IsAuthenticated() Then
            FormsAuthentication.SignOut()
            Utility.SetCookieValue(FormsAuthentication.FormsCookieName, String.Empty, True)
            Utility.SetCookieValue(n.a(1787478008), String.Empty, True)
        End If
    End Sub

    Public Shared Function Authenticate(ByVal userName As String, ByVal password As String, ByVal remember As Boolean) As LoginResponse
        If Not SDK.Utility.IsWebEnvironment Then
            Throw New NotSupportedException(n.a(1787468856))
        End If

        ' An empty user name is rejected, but an empty password is accepted and left to
        ' ComparePassword; only a Nothing password throws.
        If String.IsNullOrEmpty(userName) Then
            Throw New ArgumentNullException(n.a(1787477979))
        ElseIf IsNothing(password) Then
            Throw New ArgumentNullException(n.a(1787477030))
        End If

        Dim tmpUser As User = Nothing
        Dim isValid As Boolean = False
        Dim tmpSecurityConfig As New SDK.Security.SecurityConfig

        ' A well-formed user name is looked up directly. Otherwise an e-mail must match exactly
        ' one user: no match leaves tmpUser Nothing and ends in the failure branch, while several
        ' matches return WrongUser at once, without logging.
        If User.IsValidUserName(userName) Then
            tmpUser = User.GetUserByUserName(userName, True)

        Else
            If User.IsValidEmail(userName) Then
                Dim tmpList As ObjectList = User.GetUsersByEmail(userName)
                Select Case tmpList.Count
                    Case 0
                    Case 1
                        tmpUser = DirectCast(tmpList(0), User)
                        isValid = True
                    Case Else
                        Return LoginResponse.WrongUser
                End Select

            End If
        End If

        If tmpUser IsNot Nothing Then
            ' The login-permission check by client IP runs before the password comparison.
            If Not tmpSecurityConfig.IsAllowedToLogin(tmpUser, HttpContext.Current.Request.UserHostAddress) Then
                Return LoginResponse.WrongPassword
            End If
        End If

        If Not IsNothing(tmpUser) AndAlso tmpUser.ComparePassword(password) Then
            ' A suspended user with a correct password is signed out, logged as a warning and told
            ' DisabledUser.
            If tmpUser.Status = UserStatus.Suspended Then
                LogOut()
                LogManager.Write(String.Format(n.a(1787477041), tmpUser.UserName, n.a(1787478000), HttpContext.Current.Request.UserHostAddress), LogType.Warning)
                Return LoginResponse.DisabledUser
            End If

            If SDK.Utility.IsWebMaintenanceMode Then
                ' In maintenance mode, ordinary users are refused. Sub-admins are refused unless
                ' their OwnerId equals 2, and all other user types pass.
                If tmpUser.UserType = UserType.User OrElse (tmpUser.UserType = UserType.SubAdmin And Not tmpUser.OwnerId = 2) Then
                    LogOut()
                    Return LoginResponse.MaintenanceMode
                End If
            End If

            ' After an e-mail login, the saved-name cookie keeps the address as typed; after a
            ' user-name login, it keeps the stored UserName. The cookie is written only when its
            ' value changes.
            If isValid Then
                If Utility.GetCookieValue(n.a(1787477007)) <> userName Then
                    Utility.SetCookieValue(n.a(1787477007), userName)
                End If
            Else
                If Utility.GetCookieValue(n.a(1787477007)) <> tmpUser.UserName Then
                    Utility.SetCookieValue(n.a(1787477007), tmpUser.UserName)
                End If
            End If

            ' The ticket name is the numeric UserId, which GetCurrentUser later parses back from
            ' Identity.Name.
            Dim authCookie As HttpCookie = FormsAuthentication.GetAuthCookie(tmpUser.UserId, remember)
            ' The per-user key is created and saved once, so that VerifyUserKey has a value to
            ' compare against on later requests.
            If tmpUser.CustomFields(n.a(1787477096)) Is Nothing Then
                tmpUser.CustomFields(n.a(1787477096)) = Guid.NewGuid().ToString()
                tmpUser.SaveAppDataColumn()
            End If

            ' These values are read before SetLastLogin runs, so the ticket carries the login
            ' recorded before this one.
            Dim cookieData As New SDK.Session.FormsAuthenticationCookieData()
            cookieData(n.a(1787477119)) = tmpUser.LastLoginUtc.ToString()
            cookieData(n.a(1787477073)) = tmpUser.LastLoginIp
            cookieData(n.a(1787477153)) = CStr(tmpUser.CustomFields(n.a(1787477096)))
            cookieData(n.a(1787477167)) = tmpUser.UserId

            Dim tmpTicket As FormsAuthenticationTicket = FormsAuthentication.Decrypt(authCookie.Value)
            ' The ticket is rebuilt to carry the user data. With remember set, it expires 15 days
            ' from now; otherwise it keeps the expiration from GetAuthCookie.
            Dim newTicket As New FormsAuthenticationTicket(tmpTicket.Version, tmpTicket.Name, tmpTicket.IssueDate, IIf(remember, Now.AddDays(15), tmpTicket.Expiration), tmpTicket.IsPersistent, cookieData.ToString())
            authCookie.Value = FormsAuthentication.Encrypt(newTicket)

            ' If recording this login fails, the cookie has not yet been added to the response,
            ' and the call ends as WrongPassword.
            If Not tmpUser.SetLastLogin(SDK.Session.GetUserIP, Now) Then
                LogOut()
                LogManager.Write(String.Format(n.a(1787477180), tmpUser.UserName, n.a(1787478000), HttpContext.Current.Request.UserHostAddress), LogType.Warning)
                Return LoginResponse.WrongPassword
            End If

            ' DateTime.MinValue leaves Expires unset, so the browser keeps a session cookie;
            ' remember gives 15 days. Both changes apply only when a session state object exists.
            If remember = False Then
                If HttpContext.Current.Session IsNot Nothing Then
                    authCookie.Expires = DateTime.MinValue
                End If
            Else
                If HttpContext.Current.Session IsNot Nothing Then
                    authCookie.Expires = Now.AddDays(15)
                End If
            End If

            HttpContext.Current.Response.Cookies.Add(authCookie)
            ' Caching the user here lets GetCurrentUser return it in the same request without a
            ' database lookup.
            SDK.Utility.PageLoadVariables(n.a(1787477238)) = tmpUser

            ' Setting the principal makes IsAuthenticated true for the rest of this request; no
            ' roles are attached.
            HttpContext.Current.User = New System.Security.Principal.GenericPrincipal(New FormsIdentity(newTicket), Nothing)
            LogManager.Write(String.Format(n.a(1787477201), tmpUser.UserName, n.a(1787478000), HttpContext.Current.Request.UserHostAddress), LogType.Security)
            Return LoginResponse.Authenticated

        Else
            ' The warning logs the typed name when no user was found, or the stored UserName when
            ' the password failed.
            LogOut()
            If tmpUser Is Nothing Then
                LogManager.Write(String.Format(n.a(1787477292), userName, n.a(1787478000), HttpContext.Current.Request.UserHostAddress), LogType.Warning)
            Else
                LogManager.Write(String.Format(n.a(1787477260), tmpUser.UserName, n.a(1787478000), HttpContext.Current.Request.UserHostAddress), LogType.Warning)
            End If

            Return LoginResponse.WrongPassword
        End If
    End Function

    Public Shared Function IsAuthenticated() As Boolean
        If Not SDK.Utility.IsWebEnvironment Then
            Throw New NotSupportedException(n.a(1787468856))
        End If

        Return (HttpContext.Current.User IsNot Nothing AndAlso HttpContext.Current.User.Identity.IsAuthenticated)
    End Function

    Public Shared Function GetCurrentUser() As User
        Return GetCurrentUser(False)
    End Function

    Private Shared Function GetCurrentUser(ByVal pageCache As Boolean) As User
        If Not SDK.Utility.IsWebEnvironment Then
            Throw New NotSupportedException(n.a(1787468856))
        End If

        If IsAuthenticated() Then
            ' The cached user wins. Otherwise the user is loaded by the id in Identity.Name, where
            ' a non-numeric name makes CInt throw InvalidCastException.
            If SDK.Utility.PageLoadVariables.Contains(n.a(1787477238)) Then
                Return DirectCast(SDK.Utility.PageLoadVariables(n.a(1787477238)), User)
            Else
                Dim tmpUser As New User()
                ' The user is loaded with security checks skipped.
                tmpUser.SkipSecurityCheck = True
                tmpUser.UserId = CInt(HttpContext.Current.User.Identity.Name)
                tmpUser.Find()
                If SDK.Utility.PageLoadVariables IsNot Nothing Then
                    SDK.Utility.PageLoadVariables(n.a(1787477238)) = tmpUser
                End If
                Return tmpUser
            End If
        End If

        Return Nothing
    End Function

    Public Shared Function GetLastLogin() As DateTime
        If Not SDK.Utility.IsWebEnvironment Then
            Throw New NotSupportedException(n.a(1787468856))
        End If

        If Not IsAuthenticated() Then
            ' 1900-01-01 is returned when not authenticated, when there is no cookie, or when the
            ' value is empty.
            Return New DateTime(1900, 1, 1)
        End If

        Dim cookie As SDK.Session.FormsAuthenticationCookieData = GetFormsAuthenticationCookieValues()
        If cookie Is Nothing Then
            Return New DateTime(1900, 1, 1)
        End If

        Dim lastLoginUniversal As String = cookie(n.a(1787477119))
        If String.IsNullOrEmpty(lastLoginUniversal) Then
            Return New DateTime(1900, 1, 1)
        End If

        ' The stored value is LastLoginUtc.ToString(). It is parsed, marked as UTC and converted
        ' to the current time zone.
        Return Misc.Dates.UniversalTimeToCurrentTimeZone(DateTime.SpecifyKind(Misc.Dates.ParseDateTime(lastLoginUniversal), DateTimeKind.Utc))
    End Function

    Public Shared Function GetLastLoginIp() As String
        If Not SDK.Utility.IsWebEnvironment Then
            Throw New NotSupportedException(n.a(1787468856))
        End If

        If Not IsAuthenticated() Then
            Return String.Empty
        End If

        Dim cookie As SDK.Session.FormsAuthenticationCookieData = GetFormsAuthenticationCookieValues()
        If cookie Is Nothing Then
            Return String.Empty
        End If

        Dim lastLoginIp As String = cookie(n.a(1787477073))
        If String.IsNullOrEmpty(lastLoginIp) Then
            Return String.Empty
        End If

        Return lastLoginIp
    End Function

    ''' <summary>
    ''' Request cookies are checked first, then response cookies, which covers a ticket added by
    ''' Authenticate earlier in the same request. An HttpException yields Nothing; other exceptions
    ''' propagate.
    ''' </summary>
    Public Shared Function GetFormsAuthenticationCookieValues() As SDK.Session.FormsAuthenticationCookieData
        Try
            Dim authCookie As HttpCookie
            authCookie = HttpContext.Current.Request.Cookies.Get(FormsAuthentication.FormsCookieName)
            If (authCookie Is Nothing) Then
                authCookie = HttpContext.Current.Response.Cookies.Get(FormsAuthentication.FormsCookieName)
            End If

            If authCookie Is Nothing Then
                Return Nothing
            End If


            If String.IsNullOrEmpty(authCookie.Value) Then
                Return Nothing
            End If

            Dim formAuthTicket As FormsAuthenticationTicket = FormsAuthentication.Decrypt(authCookie.Value)
            Return New SDK.Session.FormsAuthenticationCookieData(formAuthTicket.UserData)

        Catch ex As HttpException
            Return Nothing
        End Try
    End Function

    Public Shared Function GetSavedUserName() As String
        If Not SDK.Utility.IsWebEnvironment Then
            Throw New NotSupportedException(n.a(1787468856))
        End If

        ' Reads the saved-name cookie that Authenticate writes.
        Return Utility.GetCookieValue(n.a(1787477007))
    End Function

    ''' <summary>
    ''' Copies the current user's stored key into the request's ticket and re-encrypts it.
    ''' Persistent tickets get a fresh 15-day expiry on both the ticket and the cookie; others keep
    ''' their expiration and remain session cookies.
    ''' </summary>
    Public Shared Sub UpdateUserKey()
        Dim authCookie As HttpCookie = HttpContext.Current.Request.Cookies.Get(FormsAuthentication.FormsCookieName)
        Dim tmpTicket As FormsAuthenticationTicket = FormsAuthentication.Decrypt(authCookie.Value)
        Dim cookieData As New SDK.Session.FormsAuthenticationCookieData(tmpTicket.UserData)

        cookieData(n.a(1787477153)) = CStr(GetCurrentUser.CustomFields(n.a(1787477096)))

        If tmpTicket.IsPersistent Then
            Dim newTicket As New FormsAuthenticationTicket(tmpTicket.Version, tmpTicket.Name, tmpTicket.IssueDate, Now.AddDays(15), tmpTicket.IsPersistent, cookieData.ToString())
            authCookie.Value = FormsAuthentication.Encrypt(newTicket)
            authCookie.Expires = Now.AddDays(15)
        Else
            Dim newTicket As New FormsAuthenticationTicket(tmpTicket.Version, tmpTicket.Name, tmpTicket.IssueDate, tmpTicket.Expiration, tmpTicket.IsPersistent, cookieData.ToString())
            authCookie.Value = FormsAuthentication.Encrypt(newTicket)
            authCookie.Expires = DateTime.MinValue
        End If

        HttpContext.Current.Response.Cookies.Add(authCookie)
    End Sub

    ''' <summary>
    ''' A mismatch is acted on only when both keys are non-empty. The user is then signed out and
    ''' redirected to the login URL, with the current raw URL encoded into the target.
    ''' </summary>
    Public Shared Sub VerifyUserKey()
        If IsAuthenticated() Then
            Dim key As String = CStr(GetCurrentUser.CustomFields(n.a(1787477096)))
            Dim userKey As String = GetFormsAuthenticationCookieValues()(n.a(1787477153))
            If Not String.IsNullOrEmpty(userKey) And Not String.IsNullOrEmpty(key) Then
                If key <> userKey Then
                    LogOut()
                    Utility.Redirect(String.Format(n.a(1787477360), FormsAuthentication.LoginUrl, HttpUtility.UrlEncode(HttpContext.Current.Request.RawUrl)))
                End If
            End If
        End If
    End Sub
End Class
