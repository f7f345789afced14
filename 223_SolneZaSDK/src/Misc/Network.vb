' Counts abusive client IPs in memory, answers ban checks, and provides general IP address
' helpers. Failed logins and anonymous requests are counted per IP in two shared lists, and each
' list has its own lock. The counts expire on a sliding window measured from each IP's latest hit.
' The ban checks compare these counts with thresholds that are reloaded from SecurityConfig at
' most every five minutes. In attack mode, a one-second timer sends the currently banned anonymous
' IPs to a server's firewall, using Windows Firewall or iptables depending on the local operating
' system. The validation, matching and DNS helpers further down do not touch the ban state.
Imports System.IO
Imports System.Net
Imports System.Timers
Imports SolneZa.SDK.Security

Namespace Misc
Public Class Network


#Region "Member Variables"
    ''' <summary>
    ''' Snapshot of the banned-IP database table. Nothing means it is not loaded yet;
    ''' RefreshBannedIps fills it once, and only ClearBannedIps resets it to Nothing.
    ''' </summary>
    Private Shared m_bannedIPDataTable As DataTable
    Private Shared m_enableDdosProtection As Boolean = False
    Private Shared m_isWebUnderAttack As Boolean = False
    ''' <summary>
    ''' Failed-login counters, guarded by m_lock_regularLoginBannedIps. An entry is added only after
    ''' a lookup under that lock finds none for the IP, so the list holds one entry per IP and
    ''' SingleOrDefault does not see duplicates.
    ''' </summary>
    Private Shared m_regularLoginBannedIps As New List(Of IpLoginAttemp)()
    ''' <summary>
    ''' Anonymous-request counters, guarded by m_lock_anonymousRequestBannedIps and kept to one
    ''' entry per IP in the same way as the failed-login list.
    ''' </summary>
    Private Shared m_anonymousRequestBannedIps As New List(Of IpLoginAttemp)()
    Private Shared m_securityConfigExpireDate As Date = New Date(1900, 1, 1)

    ''' <summary>
    ''' RegisterValidLogin holds this lock while it takes m_lock_anonymousRequestBannedIps. Any new
    ''' code that needs both locks must take them in the same order to avoid a deadlock.
    ''' </summary>
    Private Shared m_lock_regularLoginBannedIps As New Object()
    Private Shared m_lock_anonymousRequestBannedIps As New Object()

    Private Shared m_lock As New Object()
    Private Shared m_MaxFailedLoginsPerIp As Integer = 5
    ''' <summary>
    ''' The three anonymous-request values below are defaults until LoadSecurityConfigIfNeeded
    ''' overwrites them from SecurityConfig.
    ''' </summary>
    Private Shared m_maxAnonymousRequestsPerIp As Integer = 40
    Private Shared m_attackModeMaxAnonymousRequestsPerIp As Integer = 10
    ''' <summary>
    ''' Used as a number of minutes. Outside attack mode, anonymous entries idle for longer than
    ''' this are purged, so with the default of 2 an IP's count starts over after two quiet minutes.
    ''' </summary>
    Private Shared m_maxAnonymousRequestsPerMinute As Integer = 2
    ''' <summary>
    ''' Sliding window for failed logins and, in attack mode, for anonymous requests. SecurityConfig
    ''' does not set it, so it stays at 30.
    ''' </summary>
    Private Shared m_banDurationInMinutes As Integer = 30
    ''' <summary>
    ''' When True, the attack-mode report uses the permanent ban category, and leaving attack mode
    ''' skips the firewall call in SetIsWebUnderAttack.
    ''' </summary>
    Private Shared m_isPermblockVariantActivated As Boolean = False
    Private Shared m_enableInvalidPasswordBans As Boolean = True
    ''' <summary>
    ''' Not Nothing while attack mode is running. It is created and torn down under
    ''' m_isWebUnderAttack_lock, and the timer handler compares its own timer with this field to
    ''' tell whether it has been replaced.
    ''' </summary>
    Private Shared m_attackModeReporter As System.Timers.Timer = Nothing
    Private Shared m_isWebUnderAttack_lock As New Object()

    ''' <summary>
    ''' One counter per IP: the number of hits and the UTC time of the latest hit. The failed-login
    ''' list counts failures with it and the anonymous list counts requests.
    ''' </summary>
    Private NotInheritable Class IpLoginAttemp
        Private m_ip As String
        Private m_loginAttempts As Integer
        Private m_attemptDate As Date

        Public Function GetIp() As String
            Return m_ip
        End Function

        Public Sub SetIp(value As String)
            m_ip = value
        End Sub

        Public Function GetLoginAttempts() As Integer
            Return m_loginAttempts
        End Function

        Public Sub SetLoginAttempts(value As Integer)
            m_loginAttempts = value
        End Sub

        Public Function GetAttemptDate() As Date
            Return m_attemptDate
        End Function

        Public Sub SetAttemptDate(value As Date)
            m_attemptDate = value
        End Sub
    End Class

#End Region

#Region "Method: GetIsWebUnderAttack & SetIsWebUnderAttack"
    ''' <summary>
    ''' The cache entry is only a five-minute marker. While it exists nothing is reloaded; once it
    ''' expires, the next caller builds a SecurityConfig, copies its settings into the shared fields
    ''' and stores a new marker.
    ''' </summary>
    Private Shared Sub LoadSecurityConfigIfNeeded()
        If Cache.GetFromCache(Constants.Items.SecurityConfigNextRefresh) Is Nothing Then
            Dim config As New SecurityConfig()
            m_enableInvalidPasswordBans = config.EnableInvalidPasswordBan
            m_maxAnonymousRequestsPerIp = config.MaxAnonymousRequestsPerIp
            m_attackModeMaxAnonymousRequestsPerIp = config.AttackModeMaxAnonymousRequestsPerIp
            m_maxAnonymousRequestsPerMinute = config.MaxAnonymousRequestsPerMinute
            m_enableDdosProtection = config.EnableBasicDDoSProtection
            m_isPermblockVariantActivated = config.AttackModePermanentBlockInFirewall
            Cache.StoreToCache(Constants.Items.SecurityConfigNextRefresh, True, New TimeSpan(0, 5, 0))
        End If
    End Sub

    ''' <summary>
    ''' Switches attack mode on or off under m_isWebUnderAttack_lock. The timer is created when the
    ''' mode is turned on and destroyed when it is turned off, so calling this twice with the same
    ''' value changes nothing.
    ''' </summary>
    Public Shared Sub SetIsWebUnderAttack(underAttack As Boolean)
        SyncLock m_isWebUnderAttack_lock
            m_isWebUnderAttack = underAttack
            ' Turning on: start a one-second timer and report once right away. The direct call
            ' runs on this thread while it still holds m_isWebUnderAttack_lock; SyncLock is
            ' reentrant, so the handler's own SyncLock on the same object does not block.
            If m_isWebUnderAttack = True And m_attackModeReporter Is Nothing Then
                m_attackModeReporter = New System.Timers.Timer()
                AddHandler m_attackModeReporter.Elapsed, AddressOf m_attackModeReporter_OnComplete
                m_attackModeReporter.Interval = 1000
                m_attackModeReporter.Start()
                Call m_attackModeReporter_OnComplete(Nothing, Nothing)
                Exit Sub
            ElseIf m_isWebUnderAttack = False And m_attackModeReporter IsNot Nothing Then
                m_attackModeReporter.Stop()
                RemoveHandler m_attackModeReporter.Elapsed, AddressOf m_attackModeReporter_OnComplete
                m_attackModeReporter.Dispose()
                m_attackModeReporter = Nothing


                If m_isPermblockVariantActivated = False Then
                    ' The app setting must be a positive number. It is used as the id of the
                    ' server whose firewall is called, here with an empty IP list and False for
                    ' the temporary attack-mode category.
                    If (String.IsNullOrEmpty(Utility.AppSettings(Constants.Items.SecurityAttackModeBanCategoryAppSettingName)) = False) AndAlso (IsNumeric(Utility.AppSettings(Constants.Items.SecurityAttackModeBanCategoryAppSettingName))) AndAlso (CInt(Utility.AppSettings(Constants.Items.SecurityAttackModeBanCategoryAppSettingName)) > 0) Then
                        Dim tempServer As Objects.Server = Objects.Server.GetServerFromCache(CInt(Utility.AppSettings(Constants.Items.SecurityAttackModeBanCategoryAppSettingName)))

                        If tempServer IsNot Nothing Then
                            If Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
                                tempServer.FirewallService.WindowsFirewallBanIps(Constants.Items.SecurityAttackModeBanCategory, New String() {}, False)
                            Else
                                tempServer.FirewallService.IpTablesBanIps(Constants.Items.SecurityAttackModeBanCategory, New String() {}, False, False)
                            End If
                        End If
                    End If
                End If

            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Reads the flag without taking m_isWebUnderAttack_lock.
    ''' </summary>
    Public Shared Function GetIsWebUnderAttack() As Boolean
        Return m_isWebUnderAttack
    End Function

#End Region


#Region "Method: RegisterValidLogin"

    ''' <summary>
    ''' A successful login removes the IP's entries from both lists, so its earlier failures and
    ''' anonymous requests stop counting. It uses the currently loaded setting and does not reload
    ''' the config first.
    ''' </summary>
    Public Shared Sub RegisterValidLogin(ip As String)
        If m_enableInvalidPasswordBans = True Then
            SyncLock m_lock_regularLoginBannedIps
                Dim current As IpLoginAttemp = m_regularLoginBannedIps.SingleOrDefault(Function(i) i.GetIp() = ip)
                If current IsNot Nothing Then
                    m_regularLoginBannedIps.Remove(current)
                End If

                ' Nested inside the failed-login lock, which sets the lock order for the two
                ' lists.
                SyncLock m_lock_anonymousRequestBannedIps
                    current = m_anonymousRequestBannedIps.SingleOrDefault(Function(i) i.GetIp() = ip)
                    If current IsNot Nothing Then
                        m_anonymousRequestBannedIps.Remove(current)
                    End If
                End SyncLock

                current = Nothing
            End SyncLock
        End If
    End Sub

#End Region

#Region "Method: RegisterInvalidPassword"
    ''' <summary>
    ''' Adds one failure for the IP, unless failed-login bans are disabled or the IP is trusted or
    ''' belongs to a client.
    ''' </summary>
    Public Shared Sub RegisterInvalidLogin(ip As String)
        LoadSecurityConfigIfNeeded()
        If m_enableInvalidPasswordBans = True Then
            SyncLock m_lock_regularLoginBannedIps
                ' Drops entries whose latest failure is older than the ban window. With 30
                ' minutes, an IP that last failed at 10:00 UTC is removed just after 10:30.
                m_regularLoginBannedIps.RemoveAll(Function(i) i.GetAttemptDate() < DateAndTime.Now.ToUniversalTime.AddMinutes(-m_banDurationInMinutes))

                Dim current As IpLoginAttemp = m_regularLoginBannedIps.SingleOrDefault(Function(i) i.GetIp() = ip)

                ' The trusted and client checks come after the lookup, so these IPs never get an
                ' entry and an existing entry is never updated.
                If SolneZa.SDK.Misc.Server.IsTrustedIp(ip) Then Exit Sub
                If Server.IsClientIp(ip) Then Exit Sub ' never add client ips into the ban list (As banning an IP would also block access to the servers where the client is linked)

                ' The first failure creates a count of 1. Each later failure adds one and moves
                ' the timestamp forward, so the window slides from the latest failure; five
                ' failures within 30 minutes give a count of 5.
                If current Is Nothing Then
                    current = New IpLoginAttemp()
                    current.SetIp(ip)
                    current.SetLoginAttempts(1)
                    current.SetAttemptDate(DateAndTime.Now.ToUniversalTime)
                    m_regularLoginBannedIps.Add(current)
                Else
                    current.SetLoginAttempts(current.GetLoginAttempts() + 1)
                    current.SetAttemptDate(DateAndTime.Now.ToUniversalTime)
                End If

            End SyncLock
        End If
    End Sub
#End Region

#Region "Method: RegisterAnonymousRequest"
    ''' <summary>
    ''' Adds one request for the IP when DDoS protection is enabled. The purge window depends on the
    ''' mode: m_maxAnonymousRequestsPerMinute minutes normally, and the longer ban window in attack
    ''' mode so counts build up.
    ''' </summary>
    Public Shared Sub RegisterAnonymousRequest(ip As String)
        LoadSecurityConfigIfNeeded()

        If m_enableDdosProtection = True Then
            SyncLock m_lock_anonymousRequestBannedIps

                If m_isWebUnderAttack = False Then
                    m_anonymousRequestBannedIps.RemoveAll(
                        Function(i) i.GetAttemptDate() < DateAndTime.Now.ToUniversalTime.AddMinutes(-m_maxAnonymousRequestsPerMinute))
                Else
                    ' In attack mode, we do not care about remove abusers from the cache that quickly
                    m_anonymousRequestBannedIps.RemoveAll(Function(i) i.GetAttemptDate() < DateAndTime.Now.ToUniversalTime.AddMinutes(-m_banDurationInMinutes))
                End If

                ' The lookup runs before the exemptions. IPAddress.Parse throws on a string that
                ' is not an IP address, and that exception reaches the caller.
                Dim currentEntry As IpLoginAttemp = m_anonymousRequestBannedIps.SingleOrDefault(Function(i) i.GetIp() = ip)

                ' Not banning Cloudflare IPs
                If Utility.IsCloudFlareIP(System.Net.IPAddress.Parse(ip)) Then Exit Sub

                If SolneZa.SDK.Misc.Server.IsTrustedIp(ip) Then Exit Sub
                If Server.IsClientIp(ip) Then Exit Sub ' never add client ips into the ban list (As banning an IP would also block access to the servers where the client is linked)


                ' With the default of 40, the 40th request inside the window makes
                ' IsBannedAnonymousIp return True; in attack mode the default threshold drops to
                ' 10.
                If currentEntry Is Nothing Then
                    currentEntry = New IpLoginAttemp()
                    currentEntry.SetIp(ip)
                    currentEntry.SetLoginAttempts(1)
                    currentEntry.SetAttemptDate(DateAndTime.Now.ToUniversalTime)
                    m_anonymousRequestBannedIps.Add(currentEntry)
                    Exit Sub
                Else
                    currentEntry.SetLoginAttempts(currentEntry.GetLoginAttempts() + 1)
                    currentEntry.SetAttemptDate(DateAndTime.Now.ToUniversalTime)
                End If
            End SyncLock
        End If
    End Sub
#End Region

#Region "Method: IsBannedIp & IsBannedAnyonymousIp"
    ''' <summary>
    ''' CAUTION: This method will return false if the protection is disabled.
    ''' </summary>
    Public Shared Function IsBannedIp(ip As IPAddress) As Boolean
        ' Converts the address to its text form, which must match the strings stored by
        ' RegisterInvalidLogin.
        LoadSecurityConfigIfNeeded()
        Return IsBannedIp(ip.ToString())
    End Function

    ''' <summary>
    ''' CAUTION: This method will return false if the protection is disabled.
    ''' </summary>
    Public Shared Function IsBannedIp(ip As String) As Boolean
        ' Purges expired entries, then reports a ban once the IP's failure count reaches
        ' Utility.DEFAULT_MaxFailedPasswordAttempts. An IP with no entry is not banned.
        LoadSecurityConfigIfNeeded()

        If m_enableInvalidPasswordBans = True Then
            SyncLock m_lock_regularLoginBannedIps
                m_regularLoginBannedIps.RemoveAll(Function(i) i.GetAttemptDate() < DateAndTime.Now.ToUniversalTime.AddMinutes(-m_banDurationInMinutes))

                Dim currentEntry As IpLoginAttemp = m_regularLoginBannedIps.SingleOrDefault(Function(i) i.GetIp() = ip)
                If currentEntry Is Nothing Then Return False
                Return currentEntry.GetLoginAttempts() >= Utility.DEFAULT_MaxFailedPasswordAttempts
            End SyncLock
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' CAUTION: This method will return false if the protection is disabled.
    ''' </summary>
    Public Shared Function IsBannedAnonymousIp(ip As String) As Boolean
        ' Uses the same purge as RegisterAnonymousRequest, so both methods see the same window for
        ' the current mode.
        LoadSecurityConfigIfNeeded()

        If m_enableDdosProtection Then
            SyncLock m_lock_anonymousRequestBannedIps
                If m_isWebUnderAttack = False Then
                    m_anonymousRequestBannedIps.RemoveAll(
                        Function(i) i.GetAttemptDate() < DateAndTime.Now.ToUniversalTime.AddMinutes(-m_maxAnonymousRequestsPerMinute))
                Else
                    ' In attack mode, we do not care about remove abusers from the cache that quickly
                    m_anonymousRequestBannedIps.RemoveAll(Function(i) i.GetAttemptDate() < DateAndTime.Now.ToUniversalTime.AddMinutes(-m_banDurationInMinutes))
                End If

                Dim currentEntry As IpLoginAttemp = m_anonymousRequestBannedIps.SingleOrDefault(Function(i) i.GetIp() = ip)
                If currentEntry Is Nothing Then Return False
                ' Picks the threshold by mode. With the defaults, a count of 15 is banned in
                ' attack mode (15 ≥ 10) but not otherwise (15 < 40).
                If m_isWebUnderAttack = True Then
                    Return currentEntry.GetLoginAttempts() >= m_attackModeMaxAnonymousRequestsPerIp
                Else
                    Return currentEntry.GetLoginAttempts() >= m_maxAnonymousRequestsPerIp
                End If
            End SyncLock
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Filters into a new list under the lock, then reads the IPs outside it. It does not purge
    ''' anything and relies on the purges done by the register and check methods.
    ''' </summary>
    Public Shared Function GetBannedAnonymousIps() As List(Of String)
        Dim resultList As New List(Of String)
        Dim entries As List(Of IpLoginAttemp)

        SyncLock m_lock_anonymousRequestBannedIps
            If m_isWebUnderAttack = True Then
                entries = m_anonymousRequestBannedIps.FindAll(Function(i) i.GetLoginAttempts() >= m_attackModeMaxAnonymousRequestsPerIp)
            Else
                entries = m_anonymousRequestBannedIps.FindAll(Function(i) i.GetLoginAttempts() >= m_maxAnonymousRequestsPerIp)
            End If
        End SyncLock

        For Each i As IpLoginAttemp In entries
            resultList.Add(i.GetIp())
        Next

        Return resultList
    End Function
#End Region

#Region "Method: ClearBannedIps"
    ''' <summary>
    ''' Forces a reload of the banned-IP table on the next RefreshBannedIps call, which this method
    ''' makes at once.
    ''' </summary>
    Public Shared Sub ClearBannedIps()
        m_bannedIPDataTable = Nothing
        RefreshBannedIps()
    End Sub
#End Region

#Region "Method: RefreshBannedIPs"
    ''' <summary>
    ''' Loads the banned-IP table under the failed-login lock, and only when it is not loaded yet.
    ''' Errors are logged and not rethrown.
    ''' </summary>
    Private Shared Sub RefreshBannedIps()
        SyncLock m_lock_regularLoginBannedIps

            Dim db As Interfaces.Database.IDatabaseProvider = Nothing
            If m_bannedIPDataTable IsNot Nothing Then Return
            db = SDK.Database.DatabaseManager.CreateDatabaseManager(False)
            db.Connect()
            Try
                m_bannedIPDataTable = db.Execute("SELECT * FROM TCA_SECURITY_BANNED_IPS")
                ' Uses the first two columns as the primary key. IsIpBanned reads the second
                ' column as the IP text.
                m_bannedIPDataTable.PrimaryKey = New DataColumn() {m_bannedIPDataTable.Columns(0), m_bannedIPDataTable.Columns(1)}
                ' Setting db to Nothing after disconnecting stops the Finally block from
                ' disconnecting a second time.
                If db IsNot Nothing Then
                    db.Disconnect()
                    db = Nothing
                End If
            Catch ex As Exception
                LogManager.WriteError(ex)
            Finally
                If db IsNot Nothing Then db.Disconnect()
            End Try
        End SyncLock
    End Sub

#End Region

    ''' <summary>
    ''' Compares the text of each row's second column with the ip string exactly, with no
    ''' normalisation, so the ip must be in the same text form as the stored rows.
    ''' </summary>
    Private Shared Function IsIpBanned(ip As String) As Boolean
        RefreshBannedIps()

        If m_bannedIPDataTable IsNot Nothing Then
            For Each row As DataRow In m_bannedIPDataTable.Rows
                If CStr(row(1)) = ip Then
                    Return True
                End If
            Next
        End If

        Return False
    End Function

#Region "Method: GetIPAddresses"
    ''' <summary>
    ''' The result starts with the loopback address and grows by one slot for each non-empty host
    ''' address. A host with two addresses gives an array of three.
    ''' </summary>
    Public Shared Function GetIPAddresses() As String()
        Dim names As String() = {"127.0.0.1"}
        For Each address As IPAddress In Dns.GetHostEntry(Dns.GetHostName).AddressList
            If address.ToString <> String.Empty Then
                ReDim Preserve names(names.Length)
                names(names.Length - 1) = address.ToString
            End If
        Next
        Return names
    End Function
#End Region

#Region "Method: DetectExternalIP"
    ''' <summary>
    ''' Downloads a web page into a temporary file, reads it back as text and returns that text
    ''' after cleaning.
    ''' </summary>
    Public Shared Function DetectExternalIP() As String
        Dim client As New System.Net.WebClient()

        ' Uses a unique temporary file, deleted before and after the download.
        Dim tempFile As String = Path.GetTempFileName()
        ' GetTempFileName creates an empty file. It is deleted so that DownloadFile writes a new
        ' file at that path.
        If File.Exists(tempFile) Then File.Delete(tempFile)
        client.DownloadFile("http://www.whatsmyip.net/", tempFile)

        Dim streamReader As New StreamReader(tempFile)
        Dim results As String = streamReader.ReadToEnd
        streamReader.Close()
        File.Delete(tempFile)

        ' Trims the whole response and removes "+/-", "?" and tab characters; nothing else is
        ' parsed out of the text.
        Return results.Trim.Replace("+/-", String.Empty).Replace("?", String.Empty).Replace(vbTab, String.Empty)
    End Function
#End Region

#Region "Method: ValidateAndReformatIp"
    ''' <summary>
    ''' Returns True for IPv6 and leaves it unchanged. For IPv4, it checks that there are four
    ''' dotted parts, each 255 or less, and rewrites ip in place from the parsed numbers.
    ''' </summary>
    Public Shared Function ValidateAndReformatIp(ByRef ip As String) As Boolean
        Try

            If IsValidIpV6(ip) Then
                Return True
            ElseIf Not IsValidIpV4(ip) Then
                Return False
            End If

            ' Split string by ".", and check there are four numbers.
            Dim split As String() = ip.Split(CChar("."))
            ' IPAddress.TryParse also accepts shorthand IPv4 forms with fewer dotted parts;
            ' requiring four parts rejects them.
            If split.Length <> 4 Then
                Return False
            End If
            Dim testByte As Integer = Integer.Parse(split(0))
            If testByte > 255 Then
                Return False
            End If
            testByte = Integer.Parse(split(1))
            If testByte > 255 Then
                Return False
            End If
            testByte = Integer.Parse(split(2))
            If testByte > 255 Then
                Return False
            End If
            testByte = Integer.Parse(split(3))
            If testByte > 255 Then
                Return False
            End If

            ip = Integer.Parse(split(0)).ToString() & "." & Integer.Parse(split(1)).ToString() & "." & Integer.Parse(split(2)).ToString() & "." & Integer.Parse(split(3)).ToString()
            Return True
        Catch
        End Try
        ' Any parse exception is swallowed and ends here as False.
        Return False
    End Function
#End Region

#Region "Method: IsValidIpv4 & IsValidIpv6"
    ''' <summary>Validates if the ip as a valid IPv4</summary>
    Public Shared Function IsValidIpV4(ip As String) As Boolean
        ' Accepts only strings that IPAddress.TryParse reads as an IPv4 (InterNetwork) address.
        Dim address As IPAddress = Nothing
        If IPAddress.TryParse(ip, address) Then
            Return address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork
        End If
        Return False
    End Function

    ''' <summary>Validates if the ip as a valid IPv6</summary>
    Public Shared Function IsValidIpV6(ip As String) As Boolean
        Dim address As IPAddress = Nothing
        If IPAddress.TryParse(ip, address) Then
            Return address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetworkV6
        End If
        Return False
    End Function
#End Region

#Region "Method: IsPrivateIp"
    Public Shared Function IsPrivateIp(ip As String) As Boolean
        If String.IsNullOrEmpty(ip) Then Return False

        Return ip.Equals("127.0.0.1") OrElse
            IsIPMatch(ip, "10.*.*.*") _
            OrElse IsIPMatch(ip, "172.16.*.*") _
            OrElse IsIPMatch(ip, "172.17.*.*") _
            OrElse IsIPMatch(ip, "172.18.*.*") _
            OrElse IsIPMatch(ip, "172.19.*.*") _
            OrElse IsIPMatch(ip, "172.20.*.*") _
            OrElse IsIPMatch(ip, "172.21.*.*") _
            OrElse IsIPMatch(ip, "172.22.*.*") _
            OrElse IsIPMatch(ip, "172.23.*.*") _
            OrElse IsIPMatch(ip, "172.24.*.*") _
            OrElse IsIPMatch(ip, "172.25.*.*") _
            OrElse IsIPMatch(ip, "172.26.*.*") _
            OrElse IsIPMatch(ip, "172.27.*.*") _
            OrElse IsIPMatch(ip, "172.28.*.*") _
            OrElse IsIPMatch(ip, "172.29.*.*") _
            OrElse IsIPMatch(ip, "172.30.*.*") _
            OrElse IsIPMatch(ip, "172.31.*.*") _
            OrElse IsIPMatch(ip, "192.168.*.*")
    End Function
#End Region

#Region "Method: IsIPMatch"
    ''' <summary>
    ''' Matches a dotted IPv4 string against one or more patterns, where each octet is either exact
    ''' text or "*". Any failure, including a malformed ip, gives False.
    ''' </summary>
    Public Shared Function IsIPMatch(ip As String, matchstr As String) As Boolean
        Try
            If String.IsNullOrEmpty(ip) Then Return False
            If String.IsNullOrEmpty(matchstr) Then Return False

            matchstr = matchstr.Replace(vbTab, "")

            ' matchstr can hold several patterns, one per line feed; a line that is not a valid
            ' pattern is skipped by the inner Catch.
            Dim matchstrs As String() = matchstr.Split(New Char() {vbLf})
            ' An ip with fewer than four dotted parts throws when it is indexed, and the outer
            ' Catch returns False. IPv6 strings fail this way.
            Dim ips As String() = ip.Split(New Char() {"."})
            Dim ipa As String = ips(0)
            Dim ipb As String = ips(1)
            Dim ipc As String = ips(2)
            Dim ipd As String = ips(3)

            Dim mip As String
            Dim aMask As String
            Dim bMask As String
            Dim cMask As String
            Dim dMask As String

            If Not matchstrs Is Nothing Then
                For Each mip In matchstrs
                    If mip <> String.Empty Then
                        Try
                            ' Only the first space-separated token on a line is the pattern, so
                            ' text after it on the same line is ignored.
                            Dim subIPs As String() = mip.Replace(vbTab, " ").Trim().Split(New Char() {" "})

                            mip = subIPs(0)

                            subIPs = mip.Split(New Char() {"."})

                            aMask = subIPs(0).Trim()
                            bMask = subIPs(1).Trim()
                            cMask = subIPs(2).Trim()
                            dMask = subIPs(3).Trim()

                            If ((ipa = aMask Or aMask = "*") And (ipb = bMask Or bMask = "*") And (ipc = cMask Or cMask = "*") And (ipd = dMask Or dMask = "*")) Then
                                Return True
                            End If
                        Catch
                        End Try
                    End If
                Next
            End If
        Catch
        End Try
        Return False
    End Function

#End Region

#Region "Method: Resolve Hostname"
    ''' <summary>
    ''' On a lookup failure, the exception is written to the console and the function ends without a
    ''' Return, so the caller gets Nothing.
    ''' </summary>
    Public Shared Function ReverseLookup(ip As String) As String
        Try
            Return Dns.GetHostEntry(ip).HostName
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
    End Function

    ''' <summary>
    ''' Returns the first non-empty address for the host name, or an empty string on failure or
    ''' timeout. Results are cached in the per-page-load variables when they are present.
    ''' </summary>
    Public Shared Function ResolveHostname(hostname As String, wait As Boolean) As String
        Try
            Dim cacheKey As String = String.Format(Constants.Items.ResolveIpKey, hostname)

            ' A cached result from earlier in the same page load skips DNS entirely.
            If Utility.PageLoadVariables IsNot Nothing AndAlso Utility.PageLoadVariables(cacheKey) IsNot Nothing Then
                Return CStr(Utility.PageLoadVariables(cacheKey))
            End If

            Dim addrs As IPAddress() = Nothing
            If wait Then
                addrs = Dns.GetHostEntry(hostname).AddressList
            Else
                ' Runs Dns.GetHostEntry through the delegate's BeginInvoke so the wait can be
                ' limited.
                Dim dnsThread As New DnsEntryThread(AddressOf Dns.GetHostEntry)
                Dim entry As IAsyncResult = dnsThread.BeginInvoke(hostname, Nothing, Nothing)


                ' dns might block for ~ 30 seconds per page
                ' so wait for a max of 8 seconds
                If entry.AsyncWaitHandle.WaitOne(8000, False) = True Then
                    ' EndInvoke is called only when the wait finished within 8 seconds. On a
                    ' timeout, addrs stays Nothing and the function returns an empty string.
                    addrs = (dnsThread.EndInvoke(entry)).AddressList
                End If
            End If


            ' Only the first non-empty address is cached and returned; any others are ignored.
            If addrs IsNot Nothing Then
                For Each entryIP As IPAddress In addrs
                    Dim address As String = entryIP.ToString()
                    If Not String.IsNullOrEmpty(address) Then
                        If Utility.PageLoadVariables IsNot Nothing Then
                            Utility.PageLoadVariables(cacheKey) = address
                        End If
                        Return address
                    End If
                Next
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
        Return String.Empty
    End Function

    ''' <summary>
    ''' The default does not block for long: DNS is given at most 8 seconds.
    ''' </summary>
    Public Shared Function ResolveHostname(hostname As String) As String
        Return ResolveHostname(hostname, False)
    End Function

    ''' <summary>
    ''' Matches the signature of Dns.GetHostEntry(String) so that ResolveHostname can call it
    ''' asynchronously.
    ''' </summary>
    Private Delegate Function DnsEntryThread(hostNameOrAddress As String) As System.Net.IPHostEntry
#End Region

    ''' <summary>
    ''' Sends the current anonymous ban list to the configured server's firewall. It runs from the
    ''' timer and once directly from SetIsWebUnderAttack.
    ''' </summary>
    Private Shared Sub m_attackModeReporter_OnComplete(o As Object, e As ElapsedEventArgs)
        Dim timer As System.Timers.Timer
        SyncLock m_isWebUnderAttack_lock
            timer = m_attackModeReporter
            If timer Is Nothing Then Exit Sub
            ' Disabling the timer while the report runs stops ticks from overlapping when a
            ' firewall call takes longer than the one-second interval.
            timer.Enabled = False
        End SyncLock
        Try
            If (String.IsNullOrEmpty(Utility.AppSettings(Constants.Items.SecurityAttackModeBanCategoryAppSettingName)) = False) AndAlso (IsNumeric(Utility.AppSettings(Constants.Items.SecurityAttackModeBanCategoryAppSettingName))) AndAlso (CInt(Utility.AppSettings(Constants.Items.SecurityAttackModeBanCategoryAppSettingName)) > 0) Then
                Dim tempServer As Objects.Server = Objects.Server.GetServerFromCache(CInt(Utility.AppSettings(Constants.Items.SecurityAttackModeBanCategoryAppSettingName)))

                If tempServer IsNot Nothing Then
                    If Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
                        ' Uses the permanent category when m_isPermblockVariantActivated is set
                        ' and the temporary one otherwise, and passes the IPs that are over the
                        ' attack-mode threshold.
                        tempServer.FirewallService.WindowsFirewallBanIps(CStr(IIf(m_isPermblockVariantActivated, Constants.Items.SecurityAttackModeBanPermanentCategory, Constants.Items.SecurityAttackModeBanCategory)), GetBannedAnonymousIps().ToArray(), True)
                    Else
                        tempServer.FirewallService.IpTablesBanIps(CStr(IIf(m_isPermblockVariantActivated, Constants.Items.SecurityAttackModeBanPermanentCategory, Constants.Items.SecurityAttackModeBanCategory)), GetBannedAnonymousIps().ToArray(), True, m_isPermblockVariantActivated)
                    End If
                End If
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
        SyncLock m_isWebUnderAttack_lock
            ' Re-enables the timer only if it is still the current one. If attack mode was turned
            ' off or restarted during the report, the old timer stays stopped.
            If timer Is m_attackModeReporter Then timer.Enabled = True
        End SyncLock
    End Sub
End Class
End Namespace
