Imports System.Web
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects

Namespace Security
''' <summary>
''' Exposes the row of SolneZa_Securitysetting as typed properties through ObjectBase. During web
''' requests it reads that row through an XML cache, and saving clears the cache entry.
''' </summary>
Public Class SecurityConfig
	Inherits ObjectBase

	''' <summary>
	''' Always loads row 1, since LoadSettings is private and this is the only constructor.
	''' </summary>
	Public Sub New()
		LoadSettings(1)
	End Sub

    Private Sub LoadSettings(id As Integer)
        MyBase.TableName = "SolneZa_Securitysetting"
        ' Split() with no separator splits on whitespace, so this yields a one-element key array.
        MyBase.KeyColumns = "securitySettingId".Split()
        MyBase.UseApplicationDataField = False
        ' The row starts as New with only its key set; if neither the cache nor Find supplies
        ' data, it stays that way.
        RowStatus = RowStatus.[New]
        Me.SetValue("securitySettingId", id)
        ' The security check is switched off while loading and restored in Finally, which also
        ' runs when the cache branch leaves through Exit Sub.
        Dim wasSkipped As Boolean = GlobalSkipSecurityCheck
        Try
            GlobalSkipSecurityCheck = True

            ' load from cache (if possible)
            Dim cacheKey As String = String.Format("SolneZa.Security.SecuritySetting.{0}", id)
            ' The cache is not read on install.aspx requests, and outside a web request no cache
            ' is used at all.
            If Utility.IsWebEnvironment() AndAlso HttpContext.Current.Request.RawUrl.IndexOf("install.aspx") = - 1 Then
                ' The cached value is the DataSet serialized as XML by the database branch below.
                ' Its first table becomes ObjectData and the row is marked NotModified.
                Dim data As String = CStr(Cache.GetFromCache(cacheKey))
                If data IsNot Nothing Then
                    RowId = 0
                    Dim ds As New DataSet
                    Using stream As New IO.StringReader(data)
                        ds.ReadXml(stream)
                        Me.ObjectData = ds.Tables(0)
                        RowStatus = RowStatus.NotModified
                        Exit Sub
                    End Using
                End If
            End If

            ' load from db
            If Me.Find AndAlso Me.ObjectData IsNot Nothing AndAlso Me.ObjectData.DataSet IsNot Nothing Then
                ' cache data
                If Utility.IsWebEnvironment() Then
                    ' Stores the whole DataSet as XML under the key that PostSave deletes. This
                    ' also happens on install.aspx requests; only the cache read is skipped there.
                    Using stream As New IO.StringWriter
                        Me.ObjectData.DataSet.WriteXml(stream)
                        Cache.StoreToCache(cacheKey, stream.ToString)
                    End Using
                End If
            End If
        Finally
            GlobalSkipSecurityCheck = wasSkipped
        End Try
    End Sub

	''' <summary>
	''' Flags are stored as the integers 1 or 0, and any nonzero stored value reads as True.
	''' </summary>
	Public Property DisableDecryptablePasswords As Boolean
		Get
			Return GetIntegerValue("DisableDecryptablePasswords", 0) <> 0
		End Get
		Set
			SetValue("DisableDecryptablePasswords", IIf(value, 1, 0))
		End Set
	End Property

	''' <summary>
	''' The stored integer is converted to CaptchaType implicitly, so a number with no matching
	''' member comes back unchanged.
	''' </summary>
	Public Property Captcha As CaptchaType
        Get
            Return GetIntegerValue("Captcha", 0)
        End Get
        Set
			SetValue("Captcha", CInt(value))
		End Set
	End Property
	''' <summary>
	''' The captcha id and keys live in ReCaptcha* columns, and setting Nothing stores an empty
	''' string.
	''' </summary>
	Public Property CaptchaId As String
        Get
			Return GetStringValue("ReCaptchaId")
		End Get
		Set
			If value Is Nothing Then value = String.Empty
			SetValue("ReCaptchaId", value)
		End Set
	End Property
	Public Property CaptchaPublicKey As String
		Get
			Return GetStringValue("ReCaptchaPublicKey")
		End Get
		Set
			If value Is Nothing Then value = String.Empty
			SetValue("ReCaptchaPublicKey", value)
		End Set
	End Property

	Public Property CaptchaPrivateKey As String
		Get
			Return GetStringValue("ReCaptchaPrivateKey")
		End Get
		Set
			If value Is Nothing Then value = String.Empty
			SetValue("ReCaptchaPrivateKey", value)
		End Set
	End Property

    ''' <summary>
    ''' 1 is the fallback passed to GetIntegerValue, and the setter rejects any value below 1.
    ''' </summary>
    Public Property MinPasswordLength As Integer
        Get
            Return GetIntegerValue("MinPasswordLength", 1)
        End Get
        Set
			If value < 1 Then Throw New ArgumentOutOfRangeException("The value must be at least one.")
            SetValue("MinPasswordLength", value)
        End Set
    End Property
    ''' <summary>
    ''' This and the two counts below are minimums checked by CheckPasswordRules. Each setter
    ''' rejects negatives, and 0 means the rule can never fail.
    ''' </summary>
    Public Property UpperCaseCharacters As Integer
        Get
            Return GetIntegerValue("MinimumUpperCaseCharCount", 0)
        End Get
        Set
            If value < 0 Then Throw New ArgumentOutOfRangeException("The value must be at least zero.")
            SetValue("MinimumUpperCaseCharCount", value)
        End Set
    End Property
    Public Property NumericCharacters As Integer
        Get
            Return GetIntegerValue("MinimumNumericCharCount", 0)
        End Get
        Set
            If value < 0 Then Throw New ArgumentOutOfRangeException("The value must be at least zero.")
            SetValue("MinimumNumericCharCount", value)
        End Set
    End Property
    Public Property NonAlphaNumericCharacters As Integer
        Get
            Return GetIntegerValue("MinimumNonAlphaNumericCharCount", 0)
        End Get
        Set
            If value < 0 Then Throw New ArgumentOutOfRangeException("The value must be at least zero.")
            SetValue("MinimumNonAlphaNumericCharCount", value)
        End Set
    End Property


	''' <summary>
	''' Stored as an integer in secureType and converted implicitly to the SecureType enum.
	''' </summary>
	Public Property SecureType As SecureType
		Get
            Return GetIntegerValue("secureType", 0)
        End Get
        Set
			SetValue("secureType", CInt(value))
		End Set
	End Property

	''' <summary>
	''' CheckPasswordRules applies this flag to Admin users and to SubAdmin users whose owner id is
	''' 2.
	''' </summary>
	Public Property EnforcePasswordRulesAdmins As Boolean
        Get
            Return GetIntegerValue("EnforcePasswordRulesAdmins", 0) <> 0
        End Get
        Set
            SetValue("EnforcePasswordRulesAdmins", IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' CheckPasswordRules applies this flag to SubAdmins of any other owner and to every non-admin
    ''' user type.
    ''' </summary>
    Public Property EnforcePasswordRulesUsers As Boolean
        Get
            Return GetIntegerValue("EnforcePasswordRulesUsers", 0) <> 0
        End Get
        Set
            SetValue("EnforcePasswordRulesUsers", IIf(value, 1, 0))
        End Set
    End Property

    ''' <summary>
    ''' Newline-separated list read by IsAllowedIp, where each line is an exact IP, a subnet
    ''' containing "/", or a hostname. CR characters are ignored.
    ''' </summary>
    Public Property AllowedIps As String
        Get
            Return GetStringValue("allowedIps")
        End Get
        Set
			If value Is Nothing Then value = String.Empty
            SetValue("allowedIps", value)
        End Set
    End Property
    ''' <summary>
    ''' IsAllowedToLogin checks this flag for Admin users.
    ''' </summary>
    Public Property EnforceIpsAdmins As Boolean
        Get
            Return GetIntegerValue("enforceIps", 0) <> 0
        End Get
        Set
			SetValue("enforceIps", IIf(value, 1, 0))
		End Set
    End Property
    ''' <summary>
    ''' IsAllowedToLogin checks this flag for SubAdmins with owner id 2.
    ''' </summary>
    Public Property EnforceIpsSubAdmins As Boolean
        Get
            Return GetIntegerValue("enforceIpsSubAdmins", 0) <> 0
        End Get
        Set
            SetValue("enforceIpsSubAdmins", IIf(value, 1, 0))
        End Set
    End Property
	Public Property NeverBanAllowedIps As Boolean
		Get
            Return GetIntegerValue("neverBanInAllowedIps", 0) <> 0
        End Get
        Set
			SetValue("neverBanInAllowedIps", IIf(value, 1, 0))
		End Set
	End Property

	Public Property EnforceTwoStepAdmins As Boolean
		Get
			Return GetIntegerValue("enforceTwoStep", 0) <> 0
		End Get
		Set
			SetValue("enforceTwoStep", IIf(value, 1, 0))
		End Set
	End Property
	Public Property EnforceTwoStepSubAdmins As Boolean
		Get
			Return GetIntegerValue("enforceTwoStepSubadmins", 0) <> 0
		End Get
		Set
			SetValue("enforceTwoStepSubadmins", IIf(value, 1, 0))
		End Set
	End Property
    Public Property EnforceTwoStepUsers As Boolean
        Get
            Return GetIntegerValue("enforceTwoStepUsers", 0) <> 0
        End Get
        Set
            SetValue("enforceTwoStepUsers", IIf(value, 1, 0))
        End Set
    End Property

    Public Property SendLoginNotificationAdmins As Boolean
		Get
			Return GetIntegerValue("SendLoginNotification", 0) <> 0
		End Get
		Set
			SetValue("SendLoginNotification", IIf(value, 1, 0))
		End Set
	End Property
    Public Property SendLoginNotificationSubAdmins As Boolean
        Get
            Return GetIntegerValue("SendLoginNotificationSubAdmins", 0) <> 0
        End Get
        Set
            SetValue("SendLoginNotificationSubAdmins", IIf(value, 1, 0))
        End Set
    End Property
#Region "DDoS / brute force"
    ''' <summary>
    ''' This flag and EnableBasicDDoSProtection fall back to 1 and test for exactly 1, so a stored 2
    ''' reads False.
    ''' </summary>
    Public Property EnableInvalidPasswordBan As Boolean
		Get
            Return GetIntegerValue("EnableInvalidPasswordBan", 1) = 1
        End Get
        Set
            SetValue("EnableInvalidPasswordBan", IIf(value, 1, 0))
        End Set
    End Property
    Public Property EnableBasicDDoSProtection As Boolean
        Get
            Return GetIntegerValue("EnableDDoSProtection", 1) = 1
        End Get
        Set
            SetValue("EnableDDoSProtection", IIf(value, 1, 0))
        End Set
    End Property
    ''' <summary>
    ''' The request thresholds here and below fall back to 50, 2, 30 and 15, and their setters have
    ''' no range checks.
    ''' </summary>
    Public Property AttackModeActivateAnonymousRequests As Integer
        Get
            Return GetIntegerValue("AttackModeActivateAnonymousRequests", 50)
        End Get
        Set
            SetValue("AttackModeActivateAnonymousRequests", value)
        End Set
    End Property
    Public Property MaxAnonymousRequestsPerMinute As Integer
        Get
            Return GetIntegerValue("MaxAnonymousRequestsPerMinute", 2)
        End Get
        Set
            SetValue("MaxAnonymousRequestsPerMinute", value)
        End Set
    End Property
    Public Property MaxAnonymousRequestsPerIp As Integer
        Get
            Return GetIntegerValue("MaxAnonymousRequestsPerIP", 30)
        End Get
        Set
            SetValue("MaxAnonymousRequestsPerIP", value)
        End Set
    End Property
    Public Property AttackModeMaxAnonymousRequestsPerIp As Integer
        Get
            Return GetIntegerValue("AttackModeMaxAnonymousRequestsPerIP", 15)
        End Get
        Set
            SetValue("AttackModeMaxAnonymousRequestsPerIP", value)
        End Set
    End Property
    ''' <summary>
    ''' Compared with exactly 1, like the two flags above, but its fallback is 0.
    ''' </summary>
    Public Property AttackModePermanentBlockInFirewall As Boolean
        Get
            Return GetIntegerValue("AttackModePermanentBlockInFirewall", 0) = 1
        End Get
        Set
            SetValue("AttackModePermanentBlockInFirewall", IIf(value, 1, 0))
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Trailing whitespace is trimmed first and does not count toward length. Flags are set in the
    ''' order length, upper case, numeric, non-alphanumeric, and the method returns at the first
    ''' failure, so every later flag stays False. When no rules apply to the user, all four flags
    ''' are True.
    ''' </summary>
    Public Function CheckPasswordRules(userOwnerId As Integer, userType As Objects.UserType, password As String) As PasswordCheck
        password = password.TrimEnd()

        ' Admins and SubAdmins owned by 2 use the admins flag, while other SubAdmins and every
        ' other type use the users flag.
        If (userType = Objects.UserType.Admin AndAlso Me.EnforcePasswordRulesAdmins) OrElse (userType = Objects.UserType.SubAdmin AndAlso userOwnerId <> 2 AndAlso Me.EnforcePasswordRulesUsers) OrElse (userType = Objects.UserType.SubAdmin AndAlso userOwnerId = 2 AndAlso Me.EnforcePasswordRulesAdmins) OrElse (userType <> Objects.UserType.Admin AndAlso userType <> Objects.UserType.SubAdmin AndAlso Me.EnforcePasswordRulesUsers) Then
            If password.Length < MinPasswordLength Then Return New PasswordCheck
            Dim pwCheck = New PasswordCheck
            pwCheck.PassedLength = True
            Dim numberCount As Int32 = 0, letterCount As Int32 = 0, nonAlphaNumericCount As Int32 = 0
            ' Each character counts at most once: characters IsNumeric accepts (digits) as
            ' numeric, A to Z as upper case, and anything outside a to z as non-alphanumeric. For
            ' example, "Abc12!" has 2 numeric, 1 upper and 1 other, so length 6 with minimums 1, 2
            ' and 1 passes all four.
            For Each charCurrent In password
                If IsNumeric(charCurrent) Then
                    numberCount += 1
                ElseIf Asc(charCurrent) >= 65 And Asc(charCurrent) <= 90 Then
                    letterCount += 1
                ElseIf Not (Asc(charCurrent) >= 97 And Asc(charCurrent) <= 122) Then
                    nonAlphaNumericCount += 1
                End If
            Next
            If letterCount < UpperCaseCharacters Then Return pwCheck
            pwCheck.PassedUpperCaseChars = True
            If numberCount < NumericCharacters Then Return pwCheck
            pwCheck.PassedNumericChars = True
            If nonAlphaNumericCount < NonAlphaNumericCharacters Then Return pwCheck
            pwCheck.PassedNonAlphaNumericChars = True
            Return pwCheck
        Else
            Return New PasswordCheck With {
                .PassedLength = True,
                .PassedUpperCaseChars = True,
                .PassedNonAlphaNumericChars = True,
                .PassedNumericChars = True}
        End If
    End Function
	''' <summary>
	''' A blank list allows every IP, and the master server's primary and firewall IPs are always
	''' allowed; that lookup runs with the security check suspended. After that, exact and subnet
	''' entries are tested first, and hostnames are resolved only once every line has failed.
	''' </summary>
	Public Function IsAllowedIp(ip As String) As Boolean
		If String.IsNullOrEmpty(Me.AllowedIps.Trim) Then Return True
		Dim wasSkipped As Boolean = GlobalSkipSecurityCheck
		GlobalSkipSecurityCheck = True
		Try
			Dim masterServer = Objects.Server.GetServerFromCache(MonitorConfiguration.MasterServerId)
			If masterServer.PrimaryIp = ip Or masterServer.FirewallIp = ip Then Return True
		Finally
			GlobalSkipSecurityCheck = wasSkipped
		End Try


		Dim lines = AllowedIps.Replace(vbCr, String.Empty).Split(CChar(vbLf))
		Dim unresolved As New List(Of String)
		For Each line In lines
			line = line.Trim

			' check for exact ip match
			If ip = line Then Return True
			' check for subnet
			If Network.IsValidIpV4(ip) And line.IndexOf("/"c) <> -1 AndAlso Network.IsIPMatch(ip, line) Then Return True
			' is it an ip or a hostname which still needs to be resolved?
			If Not Network.IsValidIpV4(line) And Not Network.IsValidIpV6(line) Then
				' Lines that are neither IPv4 nor IPv6 are kept as hostnames for the second pass.
				unresolved.Add(line)
			End If
		Next

		' check for resolved hostname
		' to be fast: we don't want to resolve all hostnames all the time, but only when ip didn't match. Therefore we first compare all ips, then try to match hostnames
		For Each hostname In unresolved
			' resolve hostname
			Dim resolved As String = Network.ResolveHostname(hostname)
			' The resolved address is compared with ip as plain text.
			If resolved = ip Then Return True
		Next
		Return False
	End Function
	''' <summary>
	''' Only Admins and SubAdmins with owner id 2 are restricted; every other user gets True. A new
	''' SecurityConfig supplies the settings instead of this instance. Any exception, such as a
	''' Nothing user, makes the method return False.
	''' </summary>
	Public Function IsAllowedToLogin(user As Objects.User, ip As String) As Boolean
		Try
			If user.UserType = UserType.Admin Or (user.UserType = UserType.SubAdmin And user.OwnerId = 2) Then
				' disable for admins when we're accessing it over localhost 
				If HttpContext.Current IsNot Nothing AndAlso HttpContext.Current.Request IsNot Nothing AndAlso HttpContext.Current.Request.IsLocal Then Return True

				' when we're remote then check the security settings
  				Dim config As New SecurityConfig
				' And binds tighter than Or, so this reads as (EnforceIpsAdmins And Admin) Or
				' (EnforceIpsSubAdmins And SubAdmin).
				If config.EnforceIpsAdmins And user.UserType = UserType.Admin Or config.EnforceIpsSubAdmins And user.UserType = UserType.SubAdmin Then
					If Not config.IsAllowedIp(ip) Then
						' Logged as an error, where {0} is the IP and {1} the user name.
						LogManager.Write(String.Format("Login for user '{1}' from '{0}' was blocked because of the configured allowed IPs.", ip, user.UserName), Interfaces.Logging.LogType.Error)
						Return False
					End If
				End If
			End If

			Return True
		Catch
			' on any errors, we don't allow the user to login
		End Try

		Return False
	End Function

	''' <summary>
	''' Deletes the entry under the key LoadSettings uses, so the next load reads the saved row from
	''' the database. The two key formats must stay identical.
	''' </summary>
	Protected Overrides Sub PostSave()
		' remove info from cache (if it exists)
		Cache.DeleteValueFromCache(String.Format("SolneZa.Security.SecuritySetting.{0}", Me.GetIntegerValue("securitySettingId")))
		MyBase.PostSave()
	End Sub
End Class
End Namespace
