Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.GameHosting.SDK.Objects.Extensions
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports System.IO
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.References.Objects
Imports System.Web.Script.Services

Imports SolneZa.GameHosting.SDK.Web.References
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Web.References
Imports SolneZa.Interfaces.Database
Imports SolneZa.Interfaces.Logging
Imports System.Text
Imports System.Text.Json
Imports System.Text.Json.Serialization
Imports System.Text.Json.Nodes
Imports System.Text.Json.Serialization.Metadata
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports SolneZa.SDK.VirtualFileSystem
Imports Newtonsoft.Json

<System.Web.Services.WebService(Namespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities")> _
Partial Public Class ServerUtilities
    Inherits SDK.Remote.WebServiceBase

    ''' <summary>
    ''' Holds an error parsed from the Steam Guard run's output. The output handler runs on event
    ''' threads, where a throw cannot reach the caller, so it stores the exception here.
    ''' RequestSteamGuardCode clears it before waiting and turns it into a thrown exception
    ''' afterwards. Being Shared, it is a single slot for the whole class.
    ''' </summary>
    Private Shared SteamCmdException As Exception = Nothing

    ''' <summary>
    ''' Creates or resets the OS account that runs a virtual server's game processes by asking the
    ''' parent physical server's utilities service to do it. The account name comes from a per-OS
    ''' resource format filled with the virtual server's ServerId, and the password is the parent's
    ''' MonitorPassword. Only on Linux is userFilesPath passed on as the account's root, so only
    ''' there is that directory created first.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Sub ConfigureVirtualServer(virtualServerId As Integer, userFilesPath As String)

        Dim clearThread As Boolean = False
        Try
            ' CreateDatabaseManagerForThread's result decides whether Finally disconnects, so a
            ' thread that already had a connection keeps it. The same pattern appears in the other
            ' web methods.
            clearThread = DatabaseManager.CreateDatabaseManagerForThread
            Dim virtualServer As New SDK.Objects.Server(virtualServerId)
            ' The parent is found through the virtual server's ServerId. Its OperatingSystem picks
            ' the name format, and its services perform the remote work.
            Dim parentServer As SolneZa.GameHosting.SDK.Objects.Server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(virtualServer.ServerId)
            Dim virtualServerName As String
            Select Case parentServer.OperatingSystem
                Case SDK.Objects.OperatingSystem.Windows
                    virtualServerName = String.Format(Resources.GameAdmin.Command_WindowsVirtualServerFormat, virtualServer.ServerId)
                Case SDK.Objects.OperatingSystem.Linux
                    virtualServerName = String.Format(Resources.GameAdmin.Command_UnixVirtualServerFormat, virtualServer.ServerId)

                    ' The directory is created on the parent before the account call, so the root
                    ' directory handed to that call already exists.
                    If Not parentServer.FileSystemService.DirectoryExists(userFilesPath) Then
                        parentServer.FileSystemService.CreateDirectory(userFilesPath)
                    End If

                Case Else
                    ' Any other OS value stops here; the general catch below logs it and wraps it
                    ' in a RemoteException.
                    Throw New NotImplementedException(parentServer.OperatingSystem.ToString)
            End Select

            ' On Windows the root directory argument is Nothing, so the account call gets no
            ' directory whose permissions it could set.
            If parentServer.OperatingSystem = SDK.Objects.OperatingSystem.Linux Then
                parentServer.GameHostingUtilitiesService.ConfigureCustomGameAccount(virtualServerName, parentServer.MonitorPassword, userFilesPath)
            Else
                parentServer.GameHostingUtilitiesService.ConfigureCustomGameAccount(virtualServerName, parentServer.MonitorPassword, Nothing)
            End If
        Catch ex As Remote.RemoteException
            ' A RemoteException already describes a remote failure, so it passes through unchanged
            ' instead of being logged and wrapped a second time.
            Throw
        Catch ex As Exception
            ' The error is logged with the method's argument so the entry can be matched to the
            ' request. The caller then receives the exception wrapped in a RemoteException.
            SDK.LogManager.WriteError(ex, virtualServerId)
            Throw New Remote.RemoteException(ex)
        Finally
            If clearThread Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Loads one service by id and runs its Configure method, inside the same per-thread connection
    ''' and error-wrapping pattern as the other web methods.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Sub ConfigureService(serviceId As Integer)
        Dim clearThread As Boolean = False
        Try
            clearThread = DatabaseManager.CreateDatabaseManagerForThread
            DatabaseManager.CreateDatabaseManager.EnableQueryCache = False

            Dim service As New SolneZa.GameHosting.SDK.Objects.Service(serviceId)

            service.Configure()

        Catch ex As Remote.RemoteException
            Throw
        Catch ex As Exception
            SDK.LogManager.WriteError(ex, serviceId)
            Throw New Remote.RemoteException(ex)
        Finally
            If clearThread Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Prepares a string for a single-quoted SQL literal: every backslash is doubled, then every
    ''' single quote is doubled, so a'b\c becomes a''b\\c. A Nothing input returns Nothing.
    ''' </summary>
    Private Shared Function EscapeSqlValue(value As String) As String
        If value Is Nothing Then Return Nothing
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Tells whether a port may be handed out on an IP. The OS of the chosen server must first
    ''' report the port free. Then uniquePortsSetting sets how wide the database check is: the same
    ''' IP, the same physical server, the datacenter, or every service. Any row found means the port
    ''' is taken.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Function IsPortAvailable(uniquePortsSetting As Integer, ipAddress As String, port As Integer) As Boolean
        Dim clearThread As Boolean = False
        ' Port 0 is never handed out and is rejected before any server lookup or query.
        If port = 0 Then Return False

        Try
            ' A request made for a virtual server checks that server; otherwise the machine
            ' running this service is checked.
            Dim thisServer As SolneZa.GameHosting.SDK.Objects.Server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(CInt(IIf(Me.VirtualServerId > 0, Me.VirtualServerId, SDK.MonitorConfiguration.ThisServerId)))
            Dim dt As DataTable

            If thisServer.OperatingSystemService.IsPortAvailable(ipAddress, port) Then
                Select Case uniquePortsSetting
                    Case UniquePorts.ServerIp
                        Return DatabaseManager.CreateDatabaseManager.Execute(String.Format("SELECT g.GameId FROM GameHosting_Services g WHERE g.ConnectionInfo REGEXP ':{0}_{1};' OR g.ConnectionInfo LIKE '%:{0}_{1}'", EscapeSqlValue(ipAddress), port.ToString)).Rows.Count = 0
                    Case UniquePorts.Server
                        Dim dbm As Interfaces.Database.IDatabaseProvider = DatabaseManager.CreateDatabaseManager
                        ' A virtual server's own id is replaced by its RealServerId when that is
                        ' set, so ports are counted across the whole physical machine.
                        Dim realServerId As Integer = thisServer.ServerId
                        If thisServer.RealServerId <> 0 Then
                            realServerId = thisServer.RealServerId
                        End If
                        ' First check: any service tied to the physical server, as local server,
                        ' as remote server when it has no local server, or as main server, that
                        ' uses this port on any IP ("[^:]+" accepts any address text).
                        dt = dbm.Execute(String.Format("SELECT g.GameId FROM GameHosting_Games g LEFT JOIN GameHosting_Services s ON g.GameId = s.GameId WHERE (s.ConnectionInfo REGEXP ':[^:]+_{1};' OR s.ConnectionInfo REGEXP ':[^:]+_{1}$') AND (s.LocalServerId = {0} OR (s.LocalServerId = 0 AND s.RemoteServerId = {0}) OR s.ServerId = {0})", realServerId, port))

                        If dt.Rows.Count = 0 Then
                            ' Second check, run only when the first found nothing: local server
                            ' mappings on this server whose LocalPort equals the port.
                            dt = dbm.Execute(String.Format("SELECT l.GameId FROM GameHosting_LocalServers l WHERE l.RemoteServerId = {0} AND l.LocalPort = {1}", realServerId, port))
                        End If
                        If dt.Rows.Count = 0 Then
                            ' Last check, again only when nothing was found: the same IP-and-port
                            ' match used by the ServerIp setting.
                            dt = dbm.Execute(String.Format("SELECT g.GameId FROM GameHosting_Services g WHERE g.ConnectionInfo REGEXP ':{0}_{1};' OR g.ConnectionInfo LIKE '%:{0}_{1}'", EscapeSqlValue(ipAddress), port.ToString))
                        End If
                        Return dt.Rows.Count = 0
                    Case UniquePorts.Datacenter
                        clearThread = DatabaseManager.CreateDatabaseManagerForThread
                        ' Datacenter scope: the port on any IP among the GameServers rows of this
                        ' server's datacenter.
                        Return DatabaseManager.CreateDatabaseManager.Execute(String.Format("SELECT g.GameId FROM GameHosting_GameServers g WHERE g.DatacenterId = {0} AND (g.ConnectionInfo REGEXP ':[^:]+_{1};' OR g.ConnectionInfo REGEXP ':[^:]+_{1}$')", thisServer.DatacenterId, port)).Rows.Count = 0
                    Case UniquePorts.Universal
                        clearThread = DatabaseManager.CreateDatabaseManagerForThread
                        ' Universal scope: the port on any IP of any service makes it unavailable.
                        Return DatabaseManager.CreateDatabaseManager.Execute(String.Format("SELECT g.GameId FROM GameHosting_Services g WHERE g.ConnectionInfo REGEXP ':[^:]+_{0};' OR g.ConnectionInfo REGEXP ':[^:]+_{0}$'", port)).Rows.Count = 0
                End Select
            Else
                Return False
            End If
        Catch ex As Remote.RemoteException
            Throw
        Catch ex As Exception
            SDK.LogManager.WriteError(ex, uniquePortsSetting, ipAddress, port)
            Throw New Remote.RemoteException(ex)
        Finally
            If clearThread Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
        ' This line is reached only when uniquePortsSetting matches none of the cases, because
        ' every other path returns or throws inside the Try.
        Return False
    End Function

    ''' <summary>
    ''' Finds whether a game's full port set (game, query, RCON and five custom ports) is free on
    ''' some IP of this server. With OnlyUseDefaultPorts only the configured numbers are tried.
    ''' Otherwise the whole set is shifted by PortIncrement until a free set is found or a port
    ''' reaches 65535. A port argument other than -1 replaces the game, query and RCON ports with
    ''' that one value.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Function CheckGameServerPorts(gameId As Integer, ipAddress As String, port As Integer) As Boolean
        Dim clearThread As Boolean = False
        Try
            clearThread = DatabaseManager.CreateDatabaseManagerForThread

            ' Nothing is turned into an empty string, so the later empty-string test also selects
            ' "all IPs" for it.
            If ipAddress Is Nothing Then ipAddress = String.Empty
            LogManager.WriteDebug("Checking Game Server Ports... GameID: {0} - IPAddress: {1} - Port: {2}", gameId, ipAddress, port)

            Dim game As New SolneZa.GameHosting.SDK.Objects.Game(gameId)
            Dim thisServer As SolneZa.GameHosting.SDK.Objects.Server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(CInt(IIf(Me.VirtualServerId > 0, Me.VirtualServerId, SDK.MonitorConfiguration.ThisServerId)))
            If thisServer Is Nothing Then
                Throw New Exception("This server could not be found!")
            End If

            Dim ipAddresses() As String = Nothing

            ' The primary IP is taken from MonitorConfiguration.ThisServer rather than from the
            ' thisServer object chosen above.
            If game.Ports.OnlyUsePrimaryIP Then
                ipAddresses = {SDK.MonitorConfiguration.ThisServer.PrimaryIp}
            Else
                If ipAddress = String.Empty Then
                    ' With no IP given, every server IP is collected that is enabled for the
                    ' game's kind of hosting: voice hosting for voice servers, game hosting
                    ' otherwise.
                    For Each si As SDK.Objects.ServerIp In thisServer.ServerIps
                        If (game.IsVoiceServer AndAlso SolneZa.GameHosting.SDK.Objects.Extensions.ServerIps.IsVoiceHostingEnabled(si)) OrElse (Not game.IsVoiceServer AndAlso SolneZa.GameHosting.SDK.Objects.Extensions.ServerIps.IsGameHostingEnabled(si)) Then
                            ' The array grows by one slot per matching IP. It stays Nothing when
                            ' no IP qualifies, which the check below turns into an error.
                            If ipAddresses Is Nothing Then
                                ReDim ipAddresses(0)
                            Else
                                ReDim Preserve ipAddresses(ipAddresses.Length)
                            End If
                            ipAddresses(ipAddresses.Length - 1) = si.IpAddress
                        End If
                    Next
                Else
                    ipAddresses = {ipAddress}
                End If
            End If

            If ipAddresses Is Nothing Then
                Throw New Exception("There are no IP addresses available on this server!")
            End If

            Dim gamePort As Integer = game.Ports.GamePort
            Dim queryPort As Integer = game.Ports.QueryPort
            Dim rconPort As Integer = game.Ports.RConPort

            Dim customPort1 As Integer = game.Ports.CustomPort1
            Dim customPort2 As Integer = game.Ports.CustomPort2
            Dim customPort3 As Integer = game.Ports.CustomPort3
            Dim customPort4 As Integer = game.Ports.CustomPort4
            Dim customPort5 As Integer = game.Ports.CustomPort5

            ' A caller-supplied port (anything but -1) is used for the game, query and RCON ports
            ' alike, so all three are checked on that one number.
            If port <> -1 Then
                gamePort = port
                queryPort = port
                rconPort = port
            End If

            ' A port defined by an expression has no fixed value to test, so it is set to -1.
            ' Every check below skips ports that are 0 or less.
            If game.Ports.QueryPortExpression <> String.Empty Then
                queryPort = -1
            End If

            If game.Ports.RConPortExpression <> String.Empty Then
                rconPort = -1
            End If

            If game.Ports.CustomPort1Expression <> String.Empty Then customPort1 = -1
            If game.Ports.CustomPort2Expression <> String.Empty Then customPort2 = -1
            If game.Ports.CustomPort3Expression <> String.Empty Then customPort3 = -1
            If game.Ports.CustomPort4Expression <> String.Empty Then customPort4 = -1
            If game.Ports.CustomPort5Expression <> String.Empty Then customPort5 = -1

            If Utility.IsDebugEnabled Then
                SDK.LogManager.WriteDebug("Post-Expression Ports:")
                SDK.LogManager.WriteDebug("Game Port: {0}", gamePort)
                SDK.LogManager.WriteDebug("Query Port: {0}", queryPort)
                SDK.LogManager.WriteDebug("RCON Port: {0}", rconPort)
                SDK.LogManager.WriteDebug("CustomPort1: {0}", customPort1)
                SDK.LogManager.WriteDebug("CustomPort2: {0}", customPort2)
                SDK.LogManager.WriteDebug("CustomPort3: {0}", customPort3)
                SDK.LogManager.WriteDebug("CustomPort4: {0}", customPort4)
                SDK.LogManager.WriteDebug("CustomPort5: {0}", customPort5)
            End If

            ' Each IP is tried in turn, and the first IP where the game port and every positive
            ' extra port are free returns True. Ports that are 0 or less are never checked and
            ' count as free.
            If game.Ports.OnlyUseDefaultPorts Then
                For Each ip As String In ipAddresses
                    ' The game port is always checked. The other ports are checked with an extra
                    ' True argument to IsPortAvailable.
                    If thisServer.OperatingSystemService.IsPortAvailable(ip, gamePort) Then
                        If queryPort <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, queryPort, True) Then
                            If rconPort <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, rconPort, True) Then
                                If customPort1 <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, customPort1, True) Then
                                    If customPort2 <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, customPort2, True) Then
                                        If customPort3 <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, customPort3, True) Then
                                            If customPort4 <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, customPort4, True) Then
                                                If customPort5 <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, customPort5, True) Then
                                                    SDK.LogManager.WriteDebug("Ports Available!?")
                                                    SDK.LogManager.WriteDebug("IP Address: {0}", ip)
                                                    SDK.LogManager.WriteDebug("Game Port: {0}", gamePort)
                                                    SDK.LogManager.WriteDebug("Query Port: {0}", queryPort)
                                                    SDK.LogManager.WriteDebug("RCON Port: {0}", rconPort)
                                                    SDK.LogManager.WriteDebug("CustomPort1: {0}", customPort1)
                                                    SDK.LogManager.WriteDebug("CustomPort2: {0}", customPort2)
                                                    SDK.LogManager.WriteDebug("CustomPort3: {0}", customPort3)
                                                    SDK.LogManager.WriteDebug("CustomPort4: {0}", customPort4)
                                                    SDK.LogManager.WriteDebug("CustomPort5: {0}", customPort5)

                                                    Return True
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            Else
                ' With an increment of 0 or less the ports would never reach the 65535 bound, so
                ' the search is refused up front.
                If game.Ports.PortIncrement <= 0 Then
                    SDK.LogManager.WriteDebug("The Port Increment is not a positive number! This could result in an infinite loop of port checks!")
                    Return False
                End If

                ' Each round tries the current port set on every IP. For example, game 27015 and
                ' query 27016 with increment 100 become 27115/27116, then 27215/27216, and so on.
                Do
                    For Each ip As String In ipAddresses
                        If thisServer.OperatingSystemService.IsPortAvailable(ip, gamePort) Then
                            If queryPort <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, queryPort, True) Then
                                If rconPort <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, rconPort, True) Then
                                    If customPort1 <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, customPort1, True) Then
                                        If customPort2 <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, customPort2, True) Then
                                            If customPort3 <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, customPort3, True) Then
                                                If customPort4 <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, customPort4, True) Then
                                                    If customPort5 <= 0 OrElse thisServer.OperatingSystemService.IsPortAvailable(ip, customPort5, True) Then
                                                        SDK.LogManager.WriteDebug("Ports Available!?")
                                                        SDK.LogManager.WriteDebug("IP Address: {0}", ip)
                                                        SDK.LogManager.WriteDebug("Game Port: {0}", gamePort)
                                                        SDK.LogManager.WriteDebug("Query Port: {0}", queryPort)
                                                        SDK.LogManager.WriteDebug("RCON Port: {0}", rconPort)
                                                        SDK.LogManager.WriteDebug("CustomPort1: {0}", customPort1)
                                                        SDK.LogManager.WriteDebug("CustomPort2: {0}", customPort2)
                                                        SDK.LogManager.WriteDebug("CustomPort3: {0}", customPort3)
                                                        SDK.LogManager.WriteDebug("CustomPort4: {0}", customPort4)
                                                        SDK.LogManager.WriteDebug("CustomPort5: {0}", customPort5)

                                                        Return True
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next

                    ' After a failed round, every positive port moves by the same increment, so
                    ' the offsets between ports are kept; ports of 0 or less stay put and keep
                    ' being skipped. The loop ends as soon as any port reaches 65535, so that set
                    ' is never tested: a game port of 65500 with increment 100 ends the search at
                    ' 65600.
                    gamePort += game.Ports.PortIncrement
                    If queryPort > 0 Then queryPort += game.Ports.PortIncrement
                    If rconPort > 0 Then rconPort += game.Ports.PortIncrement
                    If customPort1 > 0 Then customPort1 += game.Ports.PortIncrement
                    If customPort2 > 0 Then customPort2 += game.Ports.PortIncrement
                    If customPort3 > 0 Then customPort3 += game.Ports.PortIncrement
                    If customPort4 > 0 Then customPort4 += game.Ports.PortIncrement
                    If customPort5 > 0 Then customPort5 += game.Ports.PortIncrement
                Loop Until gamePort >= 65535 Or queryPort >= 65535 Or rconPort >= 65535 Or customPort1 >= 65535 Or customPort2 >= 65535 Or customPort3 >= 65535 Or customPort4 >= 65535 Or customPort5 >= 65535
            End If
            ' This line is reached when no IP had a free set, either in the single pass or in any
            ' shifted round.
            SDK.LogManager.WriteDebug("Ports NOT Available!?")

            Return False

        Catch ex As Remote.RemoteException
            Throw
        Catch ex As Exception
            SDK.LogManager.WriteError(ex, gameId, ipAddress, port)
            Throw New Remote.RemoteException(ex)
        Finally
            If clearThread Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Prepares the shared game-hosting OS account on the machine running this service. On Windows
    ''' that is a group and a user named by database settings; on Linux it is a user only, and only
    ''' when running as root. The method then creates the game and user files folders and, on
    ''' Windows, sets ACLs on the user files folder, the working directory's parent and cmd.exe.
    ''' Each step checks the current state first, so repeated calls change only what is missing.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Sub ConfigureGameAccount()
        Dim clearThread As Boolean = False
        Try
            clearThread = DatabaseManager.CreateDatabaseManagerForThread
            Dim gameUsername As String
            Dim gameGroupname As String
            ' The names come from database settings per OS. Linux uses no group, so gameGroupname
            ' is empty there and every group step below is Windows-only.
            If Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Windows Then
                gameUsername = SDK.Utility.GetDatabaseValue("GameHosting/WindowsUsernamePrefix")
                gameGroupname = SDK.Utility.GetDatabaseValue("GameHosting/WindowsGroupname")
            Else
                gameUsername = SDK.Utility.GetDatabaseValue("GameHosting/UnixUsernamePrefix")
                gameGroupname = String.Empty

                ' A Linux account cannot be created without root rights, so the whole method does
                ' nothing in that case.
                If Not Misc.Linux.IsRoot Then
                    Exit Sub
                End If
            End If

            Dim accountExists As Boolean = False
            Dim groupExists As Boolean = False


            ' The relative "logs" folder under the current directory holds one XML file per
            ' account, containing its encrypted password.
            If Not Directory.Exists("logs") Then
                Directory.CreateDirectory("logs")
            End If

            If Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Windows Then
                ' On Windows the account counts as existing only when both its password file and
                ' the OS account exist. Without the file, the creation path below runs.
                If File.Exists(String.Format("logs\{0}.xml", gameUsername)) Then
                    Dim passwordFile As New XmlField
                    passwordFile.LoadFromFile(String.Format("logs\{0}.xml", gameUsername))
                    accountExists = Misc.Windows.AccountExists(gameUsername)
                Else
                    accountExists = False
                End If

                groupExists = Misc.Windows.GroupExists(gameGroupname)
            Else
                accountExists = Linux.AccountExists(gameUsername)

                If accountExists Then
                    ' If account exists, ensure home folder exists.
                    Dim userHome As String = Linux.GetUserHome(gameUsername)

                    ' If the account's home folder is missing, it is recreated and given to the
                    ' account, with True passed to SetDirectoryOwner.
                    If Not Directory.Exists(userHome) Then
                        Directory.CreateDirectory(userHome)
                        Linux.SetDirectoryOwner(userHome, gameUsername, True)
                    End If
                End If
            End If


            ' thisServer supplies GameFilesPath and UserFilesPath below. For a virtual server id
            ' these are the virtual server's paths.
            Dim thisServer As SolneZa.GameHosting.SDK.Objects.Server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(CInt(IIf(Me.VirtualServerId > 0, Me.VirtualServerId, SDK.MonitorConfiguration.ThisServerId)))

            If Not groupExists AndAlso Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Windows Then
                ' Create game group.
                LogManager.Write(String.Format("Creating the {0} group...", gameGroupname), LogType.Information)

                ' If the group cannot be created, groupExists stays False and the account below
                ' goes into the guest group instead.
                If Misc.Windows.CreateGroup(gameGroupname, "Used to host game servers.") Then
                    groupExists = True
                    LogManager.Write(String.Format("{0} group has been created", gameGroupname), LogType.Information)
                Else
                    LogManager.Write(String.Format("Unable to create the {0} group", gameGroupname), LogType.Error)
                End If
            End If

            If Not accountExists Then
                If Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Windows Then
                    LogManager.Write(String.Format("Creating the {0} account...", gameUsername), LogType.Information)

                    ' A random 20-character password is generated. It is saved only in encrypted
                    ' form to the logs file, and only after the account was created.
                    Dim gamePassword As String = Misc.Random.RandomString(20)
                    If Misc.Windows.CreateAccount(gameUsername, gamePassword, CStr(IIf(groupExists, gameGroupname, Misc.Windows.GetGuestGroup)), "This account is used to host SolneZa Game servers.") Then
                        accountExists = True

                        Dim passwordFile As New XmlField
                        passwordFile.SetValue("Password", SDK.Security.Encryption.EncryptString128Bit(gamePassword))
                        passwordFile.SaveToFile(String.Format("logs\{0}.xml", gameUsername))

                        LogManager.Write(String.Format("Finished creating {0} account", gameUsername), LogType.Information)
                        ' SeServiceLogonRight lets the account log on as a service. A non-zero LSA
                        ' result is logged but does not stop the method.
                        Dim result As Long = Helper.LsaUtility.SetRight(gameUsername, "SeServiceLogonRight")
                        If result <> 0 Then LogManager.Write(String.Format("Error setting SeServiceLogonRight for user {0}: {1}", gameUsername, result), LogType.Error)
                    Else
                        LogManager.Write(String.Format("Unable to create the {0} account", gameUsername), LogType.Error)
                    End If
                Else
                    LogManager.Write(String.Format("Creating the {0} account...", gameUsername), LogType.Information)
                    Dim userPassword As String = Misc.Random.RandomString(20)
                    ' The Linux branch stores the password the same way but leaves accountExists
                    ' unchanged; that flag feeds only the Windows steps that follow.
                    If Linux.CreateAccount(gameUsername, userPassword) Then
                        Dim passwordFile As New XmlField
                        passwordFile.SetValue("Password", SDK.Security.Encryption.EncryptString128Bit(userPassword))
                        passwordFile.SaveToFile(String.Format("logs\{0}.xml", gameUsername))
                        LogManager.Write(String.Format("Finished creating {0} account", gameUsername), LogType.Information)
                    Else
                        LogManager.Write(String.Format("Unable to create the {0} account", gameUsername), LogType.Error)
                    End If
                End If
            End If

            ' Each folder is created when it is configured and missing; an empty path skips that
            ' folder.
            If Not String.IsNullOrEmpty(thisServer.GameFilesPath) Then
                Dim gameHostingFilesDirectory As New DirectoryInfo(thisServer.GameFilesPath)

                If Not gameHostingFilesDirectory.Exists Then
                    gameHostingFilesDirectory.Create()
                End If
            End If

            Dim gameFilesDirectory As DirectoryInfo = Nothing
            If Not String.IsNullOrEmpty(thisServer.UserFilesPath) Then gameFilesDirectory = New DirectoryInfo(thisServer.UserFilesPath)
            ' The AndAlso keeps gameFilesDirectory, which is Nothing for an empty path, from being
            ' touched.
            If Not String.IsNullOrEmpty(thisServer.UserFilesPath) AndAlso
                    Not gameFilesDirectory.Exists Then
                gameFilesDirectory.Create()
            End If

            If Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Windows Then
                Dim domain As String = Misc.Server.GetDomain

                ' Membership is checked even for an account that already existed, so an account
                ' that was taken out of the group is added back.
                If groupExists AndAlso Not Misc.Windows.AccountIsMemberOfGroup(gameUsername, gameGroupname) Then
                    Misc.Windows.AddAccountToGroup(gameUsername, gameGroupname)
                End If

                If accountExists AndAlso Not String.IsNullOrEmpty(thisServer.UserFilesPath) Then
                    ' Lock down game files directory
                    Dim fileDirSecurity As DirectorySecurity = gameFilesDirectory.GetAccessControl()
                    Dim userPermissionFound As Boolean = False
                    For Each rule As FileSystemAccessRule In fileDirSecurity.GetAccessRules(True, False, GetType(NTAccount))
                        If rule.IdentityReference.Value.Equals(String.Format("{0}\{1}", domain, gameUsername), StringComparison.OrdinalIgnoreCase) Then
                            userPermissionFound = True
                            Exit For
                        End If
                    Next

                    If Not userPermissionFound Then
                        LogManager.Write(String.Format("Locking down {0} account's game files directory...", gameUsername), LogType.Information)
                        ' Two Allow rules are needed. The one with no inheritance flags covers the
                        ' folder itself; the one with ObjectInherit, ContainerInherit and
                        ' InheritOnly covers only the files and subfolders beneath it. Together
                        ' they give full control over the whole tree.
                        Dim r As New FileSystemAccessRule(String.Format("{0}\{1}", domain, gameUsername), FileSystemRights.FullControl, AccessControlType.Allow)
                        Dim r2 As New FileSystemAccessRule(String.Format("{0}\{1}", domain, gameUsername), FileSystemRights.FullControl, InheritanceFlags.ObjectInherit Or InheritanceFlags.ContainerInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

                        fileDirSecurity.AddAccessRule(r)
                        fileDirSecurity.AddAccessRule(r2)

                        gameFilesDirectory.SetAccessControl(fileDirSecurity)

                        LogManager.Write(String.Format("Finished locking down {0} account's game files directory", gameUsername), LogType.Information)
                    End If
                End If

                If groupExists Then
                    ' Lock down parent directory
                    Dim dirInfo As New DirectoryInfo(Directory.GetCurrentDirectory)
                    ' The folder one level above the working directory gets the same
                    ' folder-plus-children rule pair, but as Deny full control for the game group.
                    ' This happens only when no explicit rule for the group is already on it.
                    dirInfo = dirInfo.Parent
                    Dim dirSecurity As DirectorySecurity = dirInfo.GetAccessControl()

                    Dim groupPermissionFound As Boolean = False
                    For Each rule As FileSystemAccessRule In dirSecurity.GetAccessRules(True, False, GetType(NTAccount))
                        If rule.IdentityReference.Value.Equals(String.Format("{0}\{1}", domain, gameGroupname), StringComparison.OrdinalIgnoreCase) Then
                            groupPermissionFound = True
                            Exit For
                        End If
                    Next

                    If Not groupPermissionFound Then
                        LogManager.Write(String.Format("Locking down {0} group's parent directory...", gameGroupname), LogType.Information)
                        Dim r As New FileSystemAccessRule(String.Format("{0}\{1}", domain, gameGroupname), FileSystemRights.FullControl, AccessControlType.Deny)
                        Dim r2 As New FileSystemAccessRule(String.Format("{0}\{1}", domain, gameGroupname), FileSystemRights.FullControl, InheritanceFlags.ObjectInherit Or InheritanceFlags.ContainerInherit, PropagationFlags.InheritOnly, AccessControlType.Deny)

                        dirSecurity.AddAccessRule(r)
                        dirSecurity.AddAccessRule(r2)

                        dirInfo.SetAccessControl(dirSecurity)
                        LogManager.Write(String.Format("Finished locking down {0} group's parent directory", gameGroupname), LogType.Information)
                    End If
                End If

                ' Only on Windows major version 5 is the group given read-and-execute on the
                ' command shell. The path comes from ComSpec, or the standard System32 path when
                ' ComSpec is unset. As with the other ACL steps, nothing is added when an explicit
                ' rule for the group already exists.
                If groupExists And Environment.OSVersion.Version.Major = 5 Then
                    ' Fix security on cmd.exe
                    Dim comSpec As String = Environment.GetEnvironmentVariable("ComSpec")

                    If String.IsNullOrEmpty(comSpec) Then
                        comSpec = "C:\Windows\System32\cmd.exe"
                    End If

                    If Not String.IsNullOrEmpty(comSpec) AndAlso File.Exists(comSpec) Then
                        Dim fic As New FileInfo(comSpec)
                        Dim ficSecurity As FileSecurity = fic.GetAccessControl()

                        Dim groupPermissionFound As Boolean = False
                        For Each rule As FileSystemAccessRule In ficSecurity.GetAccessRules(True, False, GetType(NTAccount))
                            If rule.IdentityReference.Value.Equals(String.Format("{0}\{1}", domain, gameGroupname), StringComparison.OrdinalIgnoreCase) Then
                                groupPermissionFound = True
                                Exit For
                            End If
                        Next

                        If Not groupPermissionFound Then
                            LogManager.Write(String.Format("Fixing {0} group's permissions for cmd.exe...", gameGroupname), LogType.Information)
                            Dim r As New FileSystemAccessRule(String.Format("{0}\{1}", domain, gameGroupname), FileSystemRights.ReadAndExecute, AccessControlType.Allow)

                            ficSecurity.AddAccessRule(r)

                            fic.SetAccessControl(ficSecurity)
                            LogManager.Write(String.Format("Finished fixing {0} group's permissions for cmd.exe", gameGroupname), LogType.Information)
                        End If
                    End If
                End If
            End If

        Catch ex As Remote.RemoteException
            Throw
        Catch ex As Exception
            SDK.LogManager.WriteError(ex)
            Throw New Remote.RemoteException(ex)
        Finally
            If clearThread Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Creates or resets a named game account with the given password. When rootDirectory is given,
    ''' it then applies the account's folder permissions through ConfigureGameAccountPermissions. An
    ''' empty account name does nothing. On Linux nothing happens unless the process runs as root.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Sub ConfigureCustomGameAccount(account As String, password As String, rootDirectory As String)
        If String.IsNullOrEmpty(account) Then
            Exit Sub
        End If

        Dim clearThread As Boolean = False
        Try
            clearThread = DatabaseManager.CreateDatabaseManagerForThread
            Select Case Misc.Server.GetCurrentOperatingSystem
                Case SDK.Objects.OperatingSystem.Windows
                    Dim domain As String = Misc.Server.GetDomain

                    ' An existing Windows account is brought back to the expected state: group
                    ' membership, service logon right and, when allowed, a new password.
                    If Misc.Windows.AccountExists(account) Then
                        LogManager.Write(String.Format("Resetting {0} account to the proper settings...", account), LogType.Information)

                        Dim groupName As String = SDK.Utility.GetDatabaseValue("GameHosting/WindowsGroupname")
                        Dim groupExists As Boolean = Misc.Windows.GroupExists(groupName)

                        If groupExists AndAlso Not Misc.Windows.AccountIsMemberOfGroup(account, groupName) Then
                            Misc.Windows.AddAccountToGroup(account, groupName)
                        End If

                        Helper.LsaUtility.SetRight(account, "SeServiceLogonRight")

                        ' The password is changed only when one is given and the name starts with
                        ' the configured Windows username prefix; other existing accounts keep
                        ' their password. Both sides of And are evaluated.
                        If Not String.IsNullOrEmpty(password) And account.StartsWith(SDK.Utility.GetDatabaseValue("GameHosting/WindowsUsernamePrefix")) Then
                            Misc.Windows.ChangeAccountPassword(account, password)
                        End If

                        LogManager.Write(String.Format("Finished resetting {0} account", account), LogType.Information)
                    Else
                        LogManager.Write(String.Format("Creating the {0} account...", account), LogType.Information)
                        Dim groupName As String = SDK.Utility.GetDatabaseValue("GameHosting/WindowsGroupname")
                        Dim groupExists As Boolean = Misc.Windows.GroupExists(groupName)

                        ' New accounts go into the configured group when it exists, otherwise into
                        ' the guest group. A failed creation throws, and the catch logs and wraps
                        ' it.
                        If Not Misc.Windows.CreateAccount(account, password, CStr(IIf(groupExists, groupName, Misc.Windows.GetGuestGroup)), "This account is used to host SolneZa Game servers.") Then
                            Throw New Exception(String.Format("Unable to create the {0} account", account))
                        End If

                        Helper.LsaUtility.SetRight(account, "SeServiceLogonRight")
                        LogManager.Write(String.Format("Finished creating {0} account", account), LogType.Information)
                    End If

                    If Not String.IsNullOrEmpty(rootDirectory) Then
                        ConfigureGameAccountPermissions(account, rootDirectory)
                    End If

                Case SDK.Objects.OperatingSystem.Linux
                    ' On Linux a failed creation is only logged, and the permission step still
                    ' runs afterwards.
                    If Linux.IsRoot Then
                        If Not Linux.AccountExists(account) Then
                            LogManager.Write(String.Format("Creating the {0} account...", account), LogType.Information)
                            If Linux.CreateAccount(account, password) Then
                                LogManager.Write(String.Format("Finished creating {0} account", account), LogType.Information)
                            Else
                                LogManager.Write(String.Format("Unable to create the {0} account", account), LogType.Error)
                            End If
                        End If

                        If Not String.IsNullOrEmpty(rootDirectory) Then
                            ConfigureGameAccountPermissions(account, rootDirectory)
                        End If
                    End If
                Case Else
                    Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem.ToString)
            End Select
        Catch ex As Remote.RemoteException
            Throw
        Catch ex As Exception
            SDK.LogManager.WriteError(ex)
            Throw New Remote.RemoteException(ex)
        Finally
            If clearThread Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This overload keeps existing config files because overwrite is False.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Sub CreateDefaultGameConfigs(serviceId As Integer)
        CreateDefaultGameConfigs(serviceId, False)
    End Sub

    ''' <summary>
    ''' ASMX web methods need distinct message names, so the overload with overwrite is published
    ''' under its own MessageName. It writes each of the game's config templates into the service's
    ''' folder after expanding the service's variables in both the target path and the content.
    ''' </summary>
    <System.Web.Services.WebMethod(MessageName:="CreateDefaultGameConfigsWithOverwrite")> _
    Public Sub CreateDefaultGameConfigs(serviceId As Integer, overwrite As Boolean)
        Dim clearThread As Boolean = False
        Try
            clearThread = DatabaseManager.CreateDatabaseManagerForThread
            Dim thisServer As SolneZa.GameHosting.SDK.Objects.Server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(CInt(IIf(Me.VirtualServerId > 0, Me.VirtualServerId, SDK.MonitorConfiguration.ThisServerId)))
            Dim datacenter As New SDK.Objects.Datacenter(thisServer.DatacenterId)
            Dim service As New SolneZa.GameHosting.SDK.Objects.Service(serviceId)
            Dim game As New SolneZa.GameHosting.SDK.Objects.Game(service.GameId)

            Dim file As SolneZa.GameHosting.SDK.Objects.GameConfigFile
            Dim filePath As String
            Dim configFiles As ObjectList = game.ConfigFiles
            Dim customVariables As ObjectList = game.CustomVariables
            Dim scriptUtility As Scripting.ScriptUtility = service.GetScriptUtility

            Dim input As Scripting.InputParser
            Dim automaticEncoding As System.Text.Encoding

            ' Config entries with a blank template are skipped entirely.
            For Each file In configFiles
                If String.IsNullOrEmpty(file.Template.Trim) Then Continue For

                ' The relative path is adjusted for the server's OS and joined to the service
                ' root; at this point it may still contain placeholders.
                filePath = IO.Path.Combine(service.RootDirectory, Misc.FileSystem.FixRelativeFilePath(file.RelativePath, thisServer.OperatingSystem))
                ' The path goes through an InputParser so that service properties and custom
                ' variables inside it are replaced. GetOutput then gives the final path.
                input = New Scripting.InputParser(filePath, False)

                service.ReplacePropertyValues(input)
                service.ReplaceCustomVariables(customVariables, service.Variables, input)

                filePath = input.GetOutput

                ' A file is written only when it is missing, or always when overwrite is True.
                If Not IO.File.Exists(filePath) Or overwrite Then
                    Dim directoryName As String = IO.Path.GetDirectoryName(filePath)

                    ' The template is processed against the game's custom variables and the
                    ' service's values. The "[DOLLAR]" marker is then removed, and each
                    ' two-character sequence of backslash and n becomes the OS line break.
                    Dim strContent As New StringBuilder(CStr(scriptUtility.ProcessDynamicValues(customVariables, service.Variables, file.Template, True)))
                    strContent.Replace("[DOLLAR]", String.Empty)
                    strContent = strContent.Replace("\n", Misc.Server.GetLineBreak)

                    ' Missing folders are created through the server's FileSystemService.
                    If Not IO.Directory.Exists(directoryName) Then
                        thisServer.FileSystemService.CreateDirectory(directoryName)
                    End If

                    ' FileMode.Create truncates an existing file, so overwrite replaces the whole
                    ' content. FileShare.ReadWrite lets other handles keep the file open
                    ' meanwhile.
                    Using fs As New IO.FileStream(filePath, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.ReadWrite)
                        Dim finalContent As String = strContent.ToString

                        ' Encoding 0 means choose automatically. The text is encoded with the
                        ' system default code page and with UTF-8. If decoding the default bytes
                        ' does not give the same text as the UTF-8 round trip, some character is
                        ' not representable, and the UTF-8 bytes are written without a byte order
                        ' mark. For example, on a Windows-1252 system "café" is written in 1252,
                        ' while "Ω" would come back as "?", so that file is written as UTF-8.
                        If file.Encoding = 0 Then
                            Dim utf8Bytes() As Byte = System.Text.Encoding.UTF8.GetBytes(finalContent)
                            Dim defaultBytes() As Byte = System.Text.Encoding.Default.GetBytes(finalContent)

                            If System.Text.Encoding.Default.GetString(defaultBytes) <> System.Text.Encoding.UTF8.GetString(utf8Bytes) Then
                                ' Empty content writes no bytes, which leaves an empty file.
                                If utf8Bytes.Length > 0 Then
                                    fs.Write(utf8Bytes, 0, utf8Bytes.Length)
                                End If
                            Else
                                If defaultBytes.Length > 0 Then
                                    fs.Write(defaultBytes, 0, defaultBytes.Length)
                                End If
                            End If
                        Else
                            ' Any other value is a code page number. The UTF-8 and UTF-32
                            ' encodings are replaced by instances constructed with the byte order
                            ' mark enabled (the UTF-32 one big-endian), and StreamWriter writes
                            ' that mark at the start of the file.
                            automaticEncoding = System.Text.Encoding.GetEncoding(file.Encoding)

                            If automaticEncoding.CodePage = System.Text.Encoding.UTF8.CodePage Then
                                automaticEncoding = New System.Text.UTF8Encoding(True)
                            ElseIf automaticEncoding.CodePage = System.Text.Encoding.UTF32.CodePage Then
                                automaticEncoding = New System.Text.UTF32Encoding(True, True)
                            End If

                            ' When the content encodes to no bytes, no writer is opened, so not
                            ' even a byte order mark is written.
                            If automaticEncoding.GetBytes(finalContent).Length > 0 Then
                                Using sw As New IO.StreamWriter(fs, automaticEncoding)
                                    sw.Write(finalContent)
                                End Using
                            End If
                        End If

                        fs.Close()
                    End Using

                    ' On Windows the new file gets the owner of the service root; on Linux its
                    ' owner comes from SetFileOwnerAutoDetect. Any other OS throws after the file
                    ' was already written.
                    Select Case thisServer.OperatingSystem
                        Case SDK.Objects.OperatingSystem.Windows
                            SDK.Misc.Windows.SetFileOwner(filePath, Misc.Windows.GetOwner(service.RootDirectory).ToString)
                        Case SDK.Objects.OperatingSystem.Linux
                            SDK.Misc.Linux.SetFileOwnerAutoDetect(filePath)
                        Case Else
                            Throw New NotImplementedException(thisServer.OperatingSystem.ToString)
                    End Select
                End If
            Next
        Catch ex As Remote.RemoteException
            Throw
        Catch ex As Exception
            SDK.LogManager.WriteError(ex)
            Throw New Remote.RemoteException(ex)
        Finally
            If clearThread Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the ids of the games and voice servers available here. When the call is made for a
    ''' virtual server that uses its own game files, that server's list is used; otherwise the
    ''' physical server's list is used.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Function GetAvailableGameAndVoiceServers(includeDownloadable As Boolean, includeHidden As Boolean) As Integer()
        Dim clearThread As Boolean = False
        Try
            clearThread = DatabaseManager.CreateDatabaseManagerForThread
            Dim server As SolneZa.GameHosting.SDK.Objects.Server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(SolneZa.SDK.MonitorConfiguration.ThisServerId)

            If Me.VirtualServerId > 0 Then
                Dim virtualServer As SolneZa.GameHosting.SDK.Objects.Server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(Me.VirtualServerId)

                If (virtualServer.VSUseCustomGameFiles) Then
                    server = virtualServer
                End If
            End If

            Dim list As New List(Of Integer)
            For Each game As SolneZa.GameHosting.SDK.Objects.Game In server.GetAvailableGameAndVoiceServers(includeDownloadable, includeHidden)
                list.Add(game.GameId)
            Next

            Return list.ToArray
        Catch ex As Remote.RemoteException
            Throw
        Catch ex As Exception
            SDK.LogManager.WriteError(ex)
            ' Only the message is passed on, so the original exception type and stack trace do not
            ' reach the caller.
            Throw New Remote.RemoteException(New Exception(ex.Message))
        Finally
            If clearThread Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns the physical server's list filtered by an OS value; the virtual server's own-files
    ''' setting is not consulted here.
    ''' </summary>
    <System.Web.Services.WebMethod(MessageName:="GetAvailableGameAndVoiceServersWithOperatingSystem")> _
    Public Function GetAvailableGameAndVoiceServers(includeDownloadable As Boolean, includeHidden As Boolean, operatingSystem As Integer) As Integer()
        Dim clearThread As Boolean = False
        Try
            clearThread = DatabaseManager.CreateDatabaseManagerForThread
            Dim server As SolneZa.GameHosting.SDK.Objects.Server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(SolneZa.SDK.MonitorConfiguration.ThisServerId)

            Dim list As New List(Of Integer)
            For Each game As SolneZa.GameHosting.SDK.Objects.Game In server.GetAvailableGameAndVoiceServers(includeDownloadable, includeHidden, operatingSystem)
                list.Add(game.GameId)
            Next

            Return list.ToArray
        Catch ex As Remote.RemoteException
            Throw
        Catch ex As Exception
            SDK.LogManager.WriteError(ex)
            Throw New Remote.RemoteException(New Exception(ex.Message))
        Finally
            If clearThread Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Function

    Private Sub ChangeOwnerToCurrentAccount(directoryPath As String)
        Dim targetPath As String = Path.Combine(directoryPath, "")
        Using ownerProcess As New Process
            ownerProcess.StartInfo.UseShellExecute = False
            ownerProcess.StartInfo.FileName = ""
            ownerProcess.StartInfo.Arguments = String.Format("", targetPath, Misc.Windows.GetOwner(directoryPath))
            ownerProcess.Start()
            ownerProcess.WaitForExit()
        End Using
    End Sub

    ''' <summary>
    ''' On Windows, limits a game account's root folder to the account, Administrators and SYSTEM.
    ''' On Linux, it sets ownership and secures the folder. A missing account, path or folder ends
    ''' the call without error, and this method opens no database connection of its own.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Sub ConfigureGameAccountPermissions(account As String, rootDirectory As String)
        Try
            If String.IsNullOrEmpty(account) OrElse String.IsNullOrEmpty(rootDirectory) OrElse Not Directory.Exists(rootDirectory) Then Exit Sub

            Select Case Misc.Server.GetCurrentOperatingSystem
                Case SDK.Objects.OperatingSystem.Windows
                    Dim domain As String = Misc.Server.GetDomain
                    LogManager.Write(String.Format("Setting permissions on {0}\{1} root directory ({2})...", domain, account, rootDirectory), LogType.Information)

                    ' The Administrators and SYSTEM SIDs are translated to account names so their
                    ' rules can be built by name, like the game account's rules.
                    Dim localAdminSid As SecurityIdentifier = New SecurityIdentifier(WellKnownSidType.BuiltinAdministratorsSid, Misc.Windows.GetDomainSid)
                    Dim adminAccount As NTAccount = DirectCast(localAdminSid.Translate(GetType(NTAccount)), NTAccount)
                    Dim localSystemSid As SecurityIdentifier = New SecurityIdentifier(WellKnownSidType.LocalSystemSid, Misc.Windows.GetDomainSid)
                    Dim systemAccount As NTAccount = DirectCast(localSystemSid.Translate(GetType(NTAccount)), NTAccount)

                    Dim di As New DirectoryInfo(rootDirectory)
                    Dim dirSecurity As DirectorySecurity = di.GetAccessControl()
                    ' The rules are built on a new, empty DirectorySecurity. Protecting it from
                    ' inheritance means the folder ends up with exactly the six rules below and
                    ' nothing inherited from its parent.
                    dirSecurity = New DirectorySecurity

                    dirSecurity.SetAccessRuleProtection(True, True)

                    ' Each principal gets a folder-only rule and an inherit-only rule, which
                    ' together give full control of the folder and everything under it.
                    Dim ar1 As New FileSystemAccessRule(String.Format("{0}\{1}", domain, account), FileSystemRights.FullControl, AccessControlType.Allow)
                    Dim ar2 As New FileSystemAccessRule(String.Format("{0}\{1}", domain, account), FileSystemRights.FullControl, InheritanceFlags.ObjectInherit Or InheritanceFlags.ContainerInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)
                    Dim ar3 As New FileSystemAccessRule(adminAccount.Value, FileSystemRights.FullControl, AccessControlType.Allow)
                    Dim ar4 As New FileSystemAccessRule(adminAccount.Value, FileSystemRights.FullControl, InheritanceFlags.ObjectInherit Or InheritanceFlags.ContainerInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)
                    Dim ar5 As New FileSystemAccessRule(systemAccount.Value, FileSystemRights.FullControl, AccessControlType.Allow)
                    Dim ar6 As New FileSystemAccessRule(systemAccount.Value, FileSystemRights.FullControl, InheritanceFlags.ObjectInherit Or InheritanceFlags.ContainerInherit, PropagationFlags.InheritOnly, AccessControlType.Allow)

                    dirSecurity.AddAccessRule(ar1)
                    dirSecurity.AddAccessRule(ar2)
                    dirSecurity.AddAccessRule(ar3)
                    dirSecurity.AddAccessRule(ar4)
                    dirSecurity.AddAccessRule(ar5)
                    dirSecurity.AddAccessRule(ar6)

                    di.SetAccessControl(dirSecurity)

                    ' Making another account the owner needs the restore privilege. It is granted
                    ' only for this block, and Finally removes it even when SetOwner throws.
                    Try
                        Helper.LsaUtility2.GiveRestorePrivilege()
                        ' The owner is set from the bare account name, not the DOMAIN\name form
                        ' used in the rules above.
                        Dim accountNTAccount As NTAccount = New NTAccount(account)
                        dirSecurity = di.GetAccessControl(AccessControlSections.Access)
                        dirSecurity.SetOwner(accountNTAccount)
                        di.SetAccessControl(dirSecurity)
                    Finally
                        Helper.LsaUtility2.RemoveRestorePrivilege()
                    End Try

                    ChangeOwnerToCurrentAccount(rootDirectory)

                    LogManager.Write(String.Format("Finished setting permissions on {0}\{1} root directory ({2})", domain, account, rootDirectory), LogType.Information)

                Case SDK.Objects.OperatingSystem.Linux
                    ' The account's home is given to it without recursion (False), the root folder
                    ' recursively (True), and SecureFolder then restricts the root.
                    Linux.SetDirectoryOwner(Linux.GetUserHome(account), account, False)
                    Linux.SetDirectoryOwner(rootDirectory, account, True)
                    Linux.SecureFolder(rootDirectory, True)
                Case Else
                    Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem.ToString)
            End Select
        Catch ex As Remote.RemoteException
            Throw
        Catch ex As Exception
            SDK.LogManager.WriteError(ex)
            Throw New Remote.RemoteException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure the SteamCMD archive (Windows) or the Linux script archive is unpacked under the
    ''' working directory and has been run once. If the target folder already exists, it is treated
    ''' as ready and the method returns at once. Any failure deletes that folder so the next call
    ''' starts over. The downloaded zip stays in the working directory and is reused.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Sub PrepareSteamCmd()
        Dim steamCmdDirectory As String = Nothing
        Try
            Dim zipFile As String = Nothing
            Dim executableFilePath As String = Nothing

            Select Case Misc.Server.GetCurrentOperatingSystem
                Case SDK.Objects.OperatingSystem.Windows
                    ' Prepare paths
                    steamCmdDirectory = Path.Combine(Directory.GetCurrentDirectory(), "SteamCmd")
                    zipFile = Path.Combine(Directory.GetCurrentDirectory(), "SteamCmd.zip")
                    executableFilePath = Path.Combine(steamCmdDirectory, "steamcmd.exe")

                    If Not File.Exists(zipFile) Then
                        ' Download Zip file
                        Dim wc As New Misc.WebClient()
                        ' Steam's public installer archive is downloaded only when no zip is
                        ' already on disk.
                        wc.DownloadFile("https://steamcdn-a.akamaihd.net/client/installer/steamcmd.zip", zipFile)
                    End If

                Case SDK.Objects.OperatingSystem.Linux
                    ' Prepare paths
                    steamCmdDirectory = Path.Combine(Directory.GetCurrentDirectory(), "LinuxGSM")
                    zipFile = Path.Combine(Directory.GetCurrentDirectory(), "LinuxGSM.zip")
                    executableFilePath = Path.Combine(steamCmdDirectory, "linuxgsm.sh")

                    If Not File.Exists(zipFile) Then
                        ' Download Zip file
                        Dim wc As New Misc.WebClient()
                        wc.DownloadFile("https://gameserver-scripts.solneza.example/linuxgsm.zip", zipFile)
                    End If

                Case Else
                    Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem.ToString)
            End Select

            ' The folder's existence is the "prepared" marker. It is created before unpacking, so
            ' a failure below leaves a folder for the catch to remove.
            If Directory.Exists(steamCmdDirectory) Then Exit Sub
            Directory.CreateDirectory(steamCmdDirectory)
            ' This throws when the download above did not leave a zip behind.
            If Not File.Exists(zipFile) Then Throw New IO.FileNotFoundException("SteamCMD zip file could not be found.", zipFile)

            ' Decompress the zip file
            Dim zipTools As New Misc.CompressionTools With {.ThrowException = True}
            ' ThrowException makes decompression failures surface as exceptions, which triggers
            ' the folder cleanup.
            zipTools.Decompress(zipFile, steamCmdDirectory)

            ' Ensure steamcmd.sh has execute permission
            If Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Linux Then
                ' If the expected script is not in the archive, the alternative script name is
                ' used instead. Either way, the file gets the execute bit.
                If Not File.Exists(executableFilePath) Then
                    executableFilePath = Path.Combine(steamCmdDirectory, "spctl.sh")
                End If
                If Not Linux.IsExecutable(executableFilePath) Then Linux.MakeExecutable(executableFilePath)
            End If

            ' Run steamcmd.exe before executing a script
            ' This may seem pointless, but it ensures that SteamCMD is usable when running a script.
            ' Often, the first time SteamCMD is run, it will update itself. This may take a while and can result in errors.
            ' So we update SteamCMD in it's directory prior to running an actual script.
            Using stePrepareSteamCmdProcess As New Process
                stePrepareSteamCmdProcess.StartInfo.FileName = executableFilePath
                stePrepareSteamCmdProcess.StartInfo.Arguments = "config"
                stePrepareSteamCmdProcess.StartInfo.WorkingDirectory = steamCmdDirectory

                If Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Linux Then
                    ' EnvironmentVariables reach the child process only when UseShellExecute is
                    ' False.
                    stePrepareSteamCmdProcess.StartInfo.UseShellExecute = False

                    ' TERM is set to xterm first, and then the loop copies the current environment
                    ' over it. So xterm remains only when this process has no TERM of its own.
                    stePrepareSteamCmdProcess.StartInfo.EnvironmentVariables("TERM") = "xterm"

                    For Each env As DictionaryEntry In Environment.GetEnvironmentVariables
                        stePrepareSteamCmdProcess.StartInfo.EnvironmentVariables(CStr(env.Key)) = CStr(env.Value)
                    Next

                    ' A missing or empty HOME is filled from the current user's home directory. If
                    ' that lookup throws, root gets /root and any other user gets /home/<name>.
                    If Not stePrepareSteamCmdProcess.StartInfo.EnvironmentVariables.ContainsKey("HOME") OrElse String.IsNullOrEmpty(stePrepareSteamCmdProcess.StartInfo.EnvironmentVariables("HOME")) Then
                        Try
                            stePrepareSteamCmdProcess.StartInfo.EnvironmentVariables("HOME") = Linux.GetUserHome(WindowsIdentity.GetCurrent.Name)
                        Catch ex As Exception
                            If Linux.IsRoot() Then
                                stePrepareSteamCmdProcess.StartInfo.EnvironmentVariables("HOME") = "/root"
                            Else
                                stePrepareSteamCmdProcess.StartInfo.EnvironmentVariables("HOME") = String.Format("/home/{0}", WindowsIdentity.GetCurrent.Name)
                            End If
                        End Try
                    End If
                End If

                stePrepareSteamCmdProcess.Start()
                stePrepareSteamCmdProcess.WaitForExit()
            End Using

            ' A libsteam.so found under a relative steamcmd/linux32 folder of the working
            ' directory is copied into the prepared folder's linux32 folder, unless one is already
            ' there.
            If Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Linux Then
                Dim libSteamPath As String = "steamcmd/linux32/libsteam.so"
                Dim libFile As String = Path.Combine(steamCmdDirectory, "linux32/libsteam.so")

                If File.Exists(libSteamPath) And Not File.Exists(libFile) Then
                    File.Copy(libSteamPath, libFile)
                End If
            End If

        Catch ex As Remote.RemoteException
            ' The half-prepared folder is removed so the existence check at the top does not treat
            ' it as ready on the next call.
            If Not String.IsNullOrEmpty(steamCmdDirectory) AndAlso Directory.Exists(steamCmdDirectory) Then
                Directory.Delete(steamCmdDirectory, True)
            End If
            Throw
        Catch ex As Exception
            If Not String.IsNullOrEmpty(steamCmdDirectory) AndAlso Directory.Exists(steamCmdDirectory) Then
                Directory.Delete(steamCmdDirectory, True)
            End If
            SDK.LogManager.WriteError(ex)
            Throw New Remote.RemoteException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a SteamCMD script built from a resource format with the given user and password. The
    ''' run is capped at two minutes, error lines in its output become the thrown exception, and the
    ''' script file is deleted at the end.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Sub RequestSteamGuardCode(user As String, password As String)
        Dim scriptFileName As String = Nothing

        Dim steamCmdDirectory As String = Nothing
        Try
            ' PrepareSteamCmd returns at once when the folder exists. The paths chosen below must
            ' match the ones it uses.
            PrepareSteamCmd()

            Dim steamCmdExecutablePath As String

            Select Case Misc.Server.GetCurrentOperatingSystem
                Case SDK.Objects.OperatingSystem.Windows

                    steamCmdDirectory = Path.Combine(Directory.GetCurrentDirectory(), "SteamCmd")
                    steamCmdExecutablePath = Path.Combine(steamCmdDirectory, "steamcmd.exe")

                Case SDK.Objects.OperatingSystem.Linux

                    steamCmdDirectory = Path.Combine(Directory.GetCurrentDirectory(), "LinuxGSM")
                    steamCmdExecutablePath = Path.Combine(steamCmdDirectory, "linuxgsm.sh")

                    If Not Linux.IsExecutable(steamCmdExecutablePath) Then Linux.MakeExecutable(steamCmdExecutablePath)

                Case Else
                    Throw New NotImplementedException(Misc.Server.GetCurrentOperatingSystem.ToString)
            End Select

            ' A random 8-character suffix keeps concurrent requests from sharing a script file.
            ' The file holds the password, and Finally deletes it.
            scriptFileName = String.Format("steamguard{0}.dat", Misc.Random.RandomString(8))
            File.WriteAllText(Path.Combine(steamCmdDirectory, scriptFileName), Resources.GameAdmin.Command_SteamGuardRequestFormat(user, password))

            Using steamGuardProcess As New Process
                steamGuardProcess.StartInfo.FileName = steamCmdExecutablePath
                steamGuardProcess.StartInfo.Arguments = String.Format("runscript ""{0}""", scriptFileName)
                steamGuardProcess.StartInfo.WorkingDirectory = steamCmdDirectory
                ' Both streams are redirected so they can be read line by line through events;
                ' redirection requires UseShellExecute to be False.
                steamGuardProcess.StartInfo.RedirectStandardOutput = True
                steamGuardProcess.StartInfo.RedirectStandardError = True
                steamGuardProcess.StartInfo.UseShellExecute = False

                If Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Linux Then
                    ' The environment is set up as in PrepareSteamCmd: xterm is used only when no
                    ' TERM exists, and HOME is filled in when missing.
                    steamGuardProcess.StartInfo.EnvironmentVariables("TERM") = "xterm"

                    For Each env As DictionaryEntry In Environment.GetEnvironmentVariables
                        steamGuardProcess.StartInfo.EnvironmentVariables(CStr(env.Key)) = CStr(env.Value)
                    Next

                    If Not steamGuardProcess.StartInfo.EnvironmentVariables.ContainsKey("HOME") OrElse String.IsNullOrEmpty(steamGuardProcess.StartInfo.EnvironmentVariables("HOME")) Then
                        Try
                            steamGuardProcess.StartInfo.EnvironmentVariables("HOME") = Linux.GetUserHome(WindowsIdentity.GetCurrent.Name)
                        Catch ex As Exception
                            If Linux.IsRoot() Then
                                steamGuardProcess.StartInfo.EnvironmentVariables("HOME") = "/root"
                            Else
                                steamGuardProcess.StartInfo.EnvironmentVariables("HOME") = String.Format("/home/{0}", WindowsIdentity.GetCurrent.Name)
                            End If
                        End Try
                    End If
                End If

                ' Both streams feed the same handler, which records any error line in
                ' SteamCmdException.
                AddHandler steamGuardProcess.ErrorDataReceived, AddressOf SteamGuardProcess_OutputDataReceived
                AddHandler steamGuardProcess.OutputDataReceived, AddressOf SteamGuardProcess_OutputDataReceived

                steamGuardProcess.Start()

                ' Begin async operations
                steamGuardProcess.BeginErrorReadLine()
                ' Asynchronous reading can only begin after Start; from then on each line raises
                ' the handler.
                steamGuardProcess.BeginOutputReadLine()

                ' Wait for the process to exit, but no longer than 2 minutes
                SteamCmdException = Nothing
                ' WaitForExit(120000) waits at most 120,000 ms, which is two minutes, and returns
                ' earlier if the process ends.
                steamGuardProcess.WaitForExit(120000)

                If Not steamGuardProcess.HasExited Then
                    ' Process still hasn't exited, we probably have a hanging process because of a background process. So kill it.
                    steamGuardProcess.Kill()
                End If

                ' The stored error is cleared before throwing so a later request does not see it;
                ' only its message is kept.
                If SteamCmdException IsNot Nothing Then
                    Dim steamguardReadLineException As String = SteamCmdException.Message
                    SteamCmdException = Nothing
                    Throw New Exception(steamguardReadLineException)
                End If
            End Using

        Catch ex As Remote.RemoteException
            Throw
        Catch ex As Exception
            SDK.LogManager.WriteError(ex)
            Throw New Remote.RemoteException(ex)
        Finally
            ' Both names must be set before anything is deleted, so an early failure, before the
            ' script was written, deletes nothing.
            If Not String.IsNullOrEmpty(scriptFileName) AndAlso Not String.IsNullOrEmpty(steamCmdDirectory) Then
                Dim scriptFilePath As String = Path.Combine(steamCmdDirectory, scriptFileName)
                If File.Exists(scriptFilePath) Then File.Delete(scriptFilePath)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' This overload passes no extra variables, so the scripts run with only the service's own
    ''' variables.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Sub ExecuteEventScripts(serviceId As Integer, eventId As Integer)
        ExecuteEventScripts(serviceId, eventId, Nothing)
    End Sub

    ''' <summary>
    ''' Runs the game's scripts registered for one event, against the service's script engine.
    ''' eventId is used as the ServiceEvent value with the same number.
    ''' </summary>
    <System.Web.Services.WebMethod(MessageName:="ExecuteEventScriptsWithVars")> _
    Public Sub ExecuteEventScripts(serviceId As Integer, eventId As Integer, xmlVariables As String)
        Dim clearThread As Boolean = False
        Try
            clearThread = DatabaseManager.CreateDatabaseManagerForThread
            Dim service As New SolneZa.GameHosting.SDK.Objects.Service(serviceId)
            Dim game As New SolneZa.GameHosting.SDK.Objects.Game(service.GameId)
            Dim scriptUtility As Scripting.ScriptUtility = service.GetScriptUtility

            ' The variables come as the XML of an XmlField; each one is handed to the scripts.
            If Not String.IsNullOrEmpty(xmlVariables) Then
                Dim variables As New XmlField
                variables.LoadXml(xmlVariables)
                For Each key As String In variables.Keys
                    scriptUtility.ScriptEngineManager.AddVariable(key, variables(key))
                Next
            End If

            SolneZa.GameHosting.SDK.Objects.GameScript.ExecuteEventScripts(scriptUtility.ScriptEngineManager, CType(eventId, SolneZa.GameHosting.SDK.Objects.ServiceEvent), game.Scripts)
        Catch ex As Remote.RemoteException
            Throw
        Catch ex As Exception
            SDK.LogManager.WriteError(ex, serviceId, eventId)
            Throw New Remote.RemoteException(ex)
        Finally
            If clearThread Then
                DatabaseManager.DisconnectThreadConnection()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Classifies one output or error line. Null (end of stream) and empty lines are ignored. A
    ''' line with both "Steam&gt;" and "Error:" but without "invalid Steam Guard" yields the text
    ''' after "Error:", so "Steam&gt;Error: Login Failure" gives "Login Failure". Otherwise, any
    ''' line containing "Error" has every "Error" removed, and a "FAILED" line is kept whole. A line
    ''' with "invalid Steam Guard" therefore falls to the second rule and keeps the rest of its
    ''' text.
    ''' </summary>
    Private Sub SteamGuardProcess_OutputDataReceived(sendingProcess As Object, e As DataReceivedEventArgs)
        Try
            Dim outputData As String = e.Data

            If Not String.IsNullOrEmpty(outputData) Then
                If outputData.IndexOf("Steam>") <> -1 And outputData.IndexOf("Error:") <> -1 And outputData.IndexOf("invalid Steam Guard") = -1 Then
                    Throw New Exception(outputData.Substring(outputData.IndexOf("Error:") + "Error:".Length).Trim)
                ElseIf outputData.IndexOf("Error") <> -1 Then
                    Throw New Exception(outputData.Replace("Error", String.Empty).Trim)
                ElseIf outputData.IndexOf("FAILED") <> -1 Then
                    Throw New Exception(outputData)
                End If
            End If
        Catch ex As Exception
            ' A throw from an event handler would not reach RequestSteamGuardCode, so the
            ' exception is stored instead. A later error line replaces an earlier one.
            SteamCmdException = ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds the virtual file system roots a user may browse on a server and its enabled virtual
    ''' servers, and returns them as JSON. Each service the user may control gives one entry whose
    ''' physical root and rights depend on the user type. If no service qualifies and the user's
    ''' role may see synced defaults, a single read-only "defaults" entry is returned instead; with
    ''' neither, the JSON is "null".
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Function GetVirtualDirectories(userId As Integer, serverId As Integer) As String

        Dim virtualDirectories As VirtualDirectorySecurity()

        Dim thisParentServer As SolneZa.GameHosting.SDK.Objects.Server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(serverId)
        Dim user As SolneZa.SDK.Objects.User = New SolneZa.SDK.Objects.User(userId)
        ' Services are gathered from the physical server and from each enabled virtual server on
        ' it.
        Dim enabledVirtualServers As ObjectList = SolneZa.GameHosting.SDK.Objects.Server.GetEnabledVirtualServers(serverId)
        Dim serverIds As New List(Of Integer)
        serverIds.Add(serverId)

        For Each virtualServer As SolneZa.GameHosting.SDK.Objects.Server In enabledVirtualServers
            serverIds.Add(virtualServer.ServerId)
        Next

        Dim services As ObjectList = SolneZa.GameHosting.SDK.Objects.Service.GetServices(user, serverIds.ToArray)
        ' Game objects are cached by GameId, so services of the same game load it only once.
        Dim gameDictionary As New Dictionary(Of Integer, SolneZa.GameHosting.SDK.Objects.Game)
        Dim service As SolneZa.GameHosting.SDK.Objects.Service

        virtualDirectories = Nothing

        Dim game As SolneZa.GameHosting.SDK.Objects.Game
        Dim hasPermission As Boolean

        Dim canControlGames As Boolean = False
        Dim canControlVoices As Boolean = False
        ' Users and admins may control both kinds of server, and sub-admins need the category
        ' permissions. Any other user type gets neither flag, so none of its services qualify.
        Select Case user.UserType
            Case SDK.Objects.UserType.User, SDK.Objects.UserType.Admin
                canControlGames = True
                canControlVoices = True
            Case SDK.Objects.UserType.SubAdmin
                canControlGames = SDK.Security.SecurityManager.UserHasPermission(user, SolneZa.GameHosting.SDK.Objects.Service.ServicePermissionCategory, SolneZa.GameHosting.SDK.Objects.ServicePermissions.CategoryPermissions.Control_Game)
                canControlVoices = SDK.Security.SecurityManager.UserHasPermission(user, SolneZa.GameHosting.SDK.Objects.Service.ServicePermissionCategory, SolneZa.GameHosting.SDK.Objects.ServicePermissions.CategoryPermissions.Control_Voice)
        End Select

        Dim moduleSettings As XmlField

        For Each service In services
            game = Nothing
            If gameDictionary.ContainsKey(service.GameId) Then
                game = gameDictionary(service.GameId)
            Else
                game = New SolneZa.GameHosting.SDK.Objects.Game(service.GameId)
                gameDictionary.Add(game.GameId, game)
            End If

            hasPermission = False
            If user.UserType = SDK.Objects.UserType.Admin Then
                hasPermission = True
            Else
                ' Non-admins also need the per-service control permission. Either way, the result
                ' is then combined with the category flag for the game's kind.
                hasPermission = service.GetPermission(SolneZa.GameHosting.SDK.Objects.ServicePermissions.CategoryPermissions.Action_Control, user.UserId).UserHasPermission(user)
            End If

            If game.IsVoiceServer Then
                hasPermission = hasPermission And canControlVoices
            Else
                hasPermission = hasPermission And canControlGames
            End If

            If hasPermission Then
                Dim directoryPath As String = String.Empty

                Dim mainDirectory As New VirtualDirectorySecurity
                ' The positions in FileSystemPermissions are used below as follows: index 0 for
                ' sub-admin files, 1 for reseller files and 2 for user files. When the array is
                ' too short, a default directory rule with Delete and Write is used.
                Dim physicalDirectories() As VirtualDirectorySecurity = game.FileSystemPermissions
                ' A game without file system permissions gets an empty array so the Count checks
                ' below work.
                If physicalDirectories Is Nothing Then
                    Array.Resize(physicalDirectories, 0)
                End If
                Select Case user.UserType
                    Case SDK.Objects.UserType.Admin
                        directoryPath = Misc.FileSystem.FixAbsolutePath(service.RootDirectory, thisParentServer.OperatingSystem)
                        mainDirectory.Permissions = VirtualFileSystem.Permission.All
                        mainDirectory.PermissionType = VirtualFileSystem.PermissionType.Directory
                    Case SDK.Objects.UserType.SubAdmin
                        ' With OwnerId 2, a sub-admin is rooted in the sub-admin files folder;
                        ' other sub-admins get the user files folder.
                        If user.OwnerId = 2 Then
                            directoryPath = Misc.FileSystem.FixAbsolutePath(IO.Path.Combine(service.RootDirectory, service.Paths.RelativeSubAdminFiles), thisParentServer.OperatingSystem)
                            If physicalDirectories.Count >= 1 Then
                                mainDirectory = physicalDirectories(0)
                            Else
                                mainDirectory.Permissions = VirtualFileSystem.Permission.Delete Or VirtualFileSystem.Permission.Write
                                mainDirectory.PermissionType = VirtualFileSystem.PermissionType.Directory
                            End If
                        Else
                            directoryPath = Misc.FileSystem.FixAbsolutePath(IO.Path.Combine(service.RootDirectory, service.Paths.RelativeUserFiles), thisParentServer.OperatingSystem)
                            If physicalDirectories.Count >= 3 Then
                                mainDirectory = physicalDirectories(2)
                            Else
                                mainDirectory.Permissions = VirtualFileSystem.Permission.Delete Or VirtualFileSystem.Permission.Write
                                mainDirectory.PermissionType = VirtualFileSystem.PermissionType.Directory
                            End If
                        End If
                    Case SDK.Objects.UserType.User
                        ' The reseller files folder is used only when OwnerId is 2, the service
                        ' has a user package, and the user holds the reseller-files permission.
                        ' Otherwise the user files folder is used.
                        If user.OwnerId = 2 AndAlso service.UserPackageId <> 0 AndAlso SDK.Security.SecurityManager.UserHasPermission(user, SolneZa.GameHosting.SDK.Objects.Service.ServicePermissionCategory, SolneZa.GameHosting.SDK.Objects.ServicePermissions.CategoryPermissions.Action_Reseller_Files) Then
                            directoryPath = Misc.FileSystem.FixAbsolutePath(IO.Path.Combine(service.RootDirectory, service.Paths.RelativeResellerFiles), thisParentServer.OperatingSystem)
                            If physicalDirectories.Count >= 2 Then
                                mainDirectory = physicalDirectories(1)
                            Else
                                mainDirectory.Permissions = VirtualFileSystem.Permission.Delete Or VirtualFileSystem.Permission.Write
                                mainDirectory.PermissionType = VirtualFileSystem.PermissionType.Directory
                            End If
                        Else
                            directoryPath = Misc.FileSystem.FixAbsolutePath(IO.Path.Combine(service.RootDirectory, service.Paths.RelativeUserFiles), thisParentServer.OperatingSystem)
                            If physicalDirectories.Count >= 3 Then
                                mainDirectory = physicalDirectories(2)
                            Else
                                mainDirectory.Permissions = VirtualFileSystem.Permission.Delete Or VirtualFileSystem.Permission.Write
                                mainDirectory.PermissionType = VirtualFileSystem.PermissionType.Directory
                            End If
                        End If
                End Select

                ' The executable path is made relative by removing the service root, ignoring
                ' case: root "C:\games\1" and executable "C:\games\1\srv.exe" give "\srv.exe".
                mainDirectory.RelativeExecutable = Misc.Strings.ReplaceCaseInsensitive(service.Executable, service.RootDirectory, String.Empty)
                ' The directory name is the connection info with every ":" replaced by "_", so
                ' "host:27015" becomes "host_27015".
                mainDirectory.VirtualDirectoryName = service.ConnectionInfo.Replace(":"c, "_"c)
                ' RootPhysicalPath is the part the user may browse; RealPhysicalPath is the
                ' service's full root.
                mainDirectory.RootPhysicalPath = directoryPath
                mainDirectory.RealPhysicalPath = Misc.FileSystem.FixAbsoluteFilePath(service.RootDirectory, thisParentServer.OperatingSystem)
                mainDirectory.ServerId = service.ServerId


                If mainDirectory.Attributes Is Nothing Then mainDirectory.Attributes = New XmlField

                ' The Type and Id attributes let the consumer map the entry back to its service.
                mainDirectory.Attributes.Item("Type") = service.GetType.ToString
                mainDirectory.Attributes.Item("Id") = CStr(service.ServiceId)

                ' The array grows by one slot per qualifying service. It stays Nothing when none
                ' qualify, and the defaults fallback below checks for exactly that.
                If virtualDirectories Is Nothing Then
                    ReDim virtualDirectories(0)
                Else
                    ReDim Preserve virtualDirectories(virtualDirectories.Length)
                End If

                If user.UserType <> SDK.Objects.UserType.Admin Then
                    ' Non-admins get an extra rule for files ending in token, opts or json:
                    ' extension type, DenyAll mode, no permissions. It is appended after any rules
                    ' the entry already has.
                    Dim isAllowedByToken As New VirtualDirectorySecurity
                    isAllowedByToken.PermissionType = VirtualFileSystem.PermissionType.AllowedExtensions
                    isAllowedByToken.PermissionMode = VirtualFileSystem.PermissionMode.DenyAll
                    isAllowedByToken.Permissions = VirtualFileSystem.Permission.None
                    isAllowedByToken.Filters = "token,opts,json"

                    If mainDirectory.AdditionalPermissions Is Nothing Then
                        ReDim mainDirectory.AdditionalPermissions(0)
                    Else
                        ReDim Preserve mainDirectory.AdditionalPermissions(mainDirectory.AdditionalPermissions.Length)
                    End If

                    mainDirectory.AdditionalPermissions(mainDirectory.AdditionalPermissions.Length - 1) = isAllowedByToken
                End If

                virtualDirectories(virtualDirectories.Length - 1) = mainDirectory
            End If
        Next

        ' This fallback applies only to users with no service folders whose role holds the
        ' show-in-VFS permission.
        If virtualDirectories Is Nothing AndAlso SDK.Security.SecurityManager.RoleHasPermission(user.RoleId, SolneZa.GameHosting.SDK.Objects.Service.ServicePermissionCategory, SolneZa.GameHosting.SDK.Objects.ServicePermissions.CategoryPermissions.Show_In_VFS) Then
            ' Lets check if we have any DC gameserver paths available.
            Dim allGames As ObjectList = SolneZa.GameHosting.SDK.Objects.Game.GetGames()
            Dim filteredGames As New List(Of SolneZa.GameHosting.SDK.Objects.Game)


            For Each dcGame As SolneZa.GameHosting.SDK.Objects.Game In allGames
                ' A game qualifies when DC sync is on and the user's role id, as text, appears in
                ' its DCSyncRoles list.
                If dcGame.DCSync And Not Array.IndexOf(dcGame.DCSyncRoles, user.RoleId.ToString) = -1 Then
                    filteredGames.Add(dcGame)
                End If
            Next

            If filteredGames.Count > 0 Then
                moduleSettings = SolneZa.GameHosting.SDK.Objects.Extensions.ObjectBase.GetGameHostingModuleSettings(thisParentServer)
                Dim defaultDirectory As New VirtualDirectorySecurity

                defaultDirectory.PermissionType = VirtualFileSystem.PermissionType.Directory
                defaultDirectory.PermissionMode = VirtualFileSystem.PermissionMode.AllowOnly
                defaultDirectory.Permissions = VirtualFileSystem.Permission.Read
                defaultDirectory.DisableSymlinkCheck = True
                defaultDirectory.DisableOwnerCheck = True
                defaultDirectory.VirtualDirectoryName = "defaults"
                ' The defaults root comes from the module's DCSyncPath setting, or from the
                ' OS-specific default path in resources.
                defaultDirectory.RootPhysicalPath = moduleSettings.GetValue("DCSyncPath", IIf(thisParentServer.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows, Resources.GameAdmin.SteamCmdDcSyncWindowsDirectory, Resources.GameAdmin.SteamCmdDcSyncLinuxDirectory)).ToString

                ' Every game is visited. Allowed games get read and list rules for their files
                ' folder, and all other games get rules with no permissions. For allowed games,
                ' rules with an equal filter are replaced; for the others, rules are only added
                ' when absent. So an allowed game wins over another game with the same folder name
                ' in either order: if the other game comes first, its rules are removed when the
                ' allowed one arrives, and if it comes second, it finds both filters present and
                ' adds nothing.
                For Each dcGame As SolneZa.GameHosting.SDK.Objects.Game In allGames
                    If filteredGames.Contains(dcGame) Then
                        Dim headDirectory As New VirtualDirectorySecurity
                        headDirectory.PermissionType = VirtualFileSystem.PermissionType.RegularExpression
                        headDirectory.PermissionMode = VirtualFileSystem.PermissionMode.AllowOnly
                        headDirectory.Permissions = VirtualFileSystem.Permission.Read Or VirtualFileSystem.Permission.ListDirectory
                        ' The regular-expression filter is built from the game's files folder
                        ' name; this rule and the relative-directory rule below both grant Read
                        ' and ListDirectory.
                        headDirectory.Filters = String.Format("{0}\\.*(/.*)?", dcGame.Paths.FilesFolderName)


                        ' Existing entries with the same filter are dropped first, so one folder
                        ' name never yields two rules.
                        If defaultDirectory.AdditionalPermissions IsNot Nothing Then defaultDirectory.AdditionalPermissions = defaultDirectory.AdditionalPermissions.Where(Function(o) o.Filters <> headDirectory.Filters).ToArray()

                        If defaultDirectory.AdditionalPermissions Is Nothing Then
                            ReDim defaultDirectory.AdditionalPermissions(0)
                        Else
                            ReDim Preserve defaultDirectory.AdditionalPermissions(defaultDirectory.AdditionalPermissions.Length)
                        End If

                        defaultDirectory.AdditionalPermissions(defaultDirectory.AdditionalPermissions.Length - 1) = headDirectory


                        Dim subDirectory As New VirtualDirectorySecurity
                        subDirectory.PermissionType = VirtualFileSystem.PermissionType.RelativeDirectory
                        subDirectory.PermissionMode = VirtualFileSystem.PermissionMode.AllowOnly
                        subDirectory.Permissions = VirtualFileSystem.Permission.Read Or VirtualFileSystem.Permission.ListDirectory
                        subDirectory.Filters = dcGame.Paths.FilesFolderName


                        defaultDirectory.AdditionalPermissions = defaultDirectory.AdditionalPermissions.Where(Function(o) o.Filters <> subDirectory.Filters).ToArray()

                        ' AdditionalPermissions is never Nothing here, because a rule was appended
                        ' just above.
                        ReDim Preserve defaultDirectory.AdditionalPermissions(defaultDirectory.AdditionalPermissions.Length)

                        defaultDirectory.AdditionalPermissions(defaultDirectory.AdditionalPermissions.Length - 1) = subDirectory
                    Else
                        Dim entityDirectory As New VirtualDirectorySecurity
                        entityDirectory.PermissionType = VirtualFileSystem.PermissionType.AllowedExtensions
                        entityDirectory.PermissionMode = VirtualFileSystem.PermissionMode.AllowOnly
                        entityDirectory.Permissions = VirtualFileSystem.Permission.None
                        entityDirectory.Filters = String.Format("{0}\\.*(/.*)?", dcGame.Paths.FilesFolderName)


                        ' The extension rule is added only when no existing entry has the same
                        ' filter.
                        If defaultDirectory.AdditionalPermissions Is Nothing OrElse
                        defaultDirectory.AdditionalPermissions.Where(Function(o) o.Filters = entityDirectory.Filters) Is Nothing OrElse
                        defaultDirectory.AdditionalPermissions.Where(Function(o) o.Filters = entityDirectory.Filters).Count = 0 Then
                            If defaultDirectory.AdditionalPermissions Is Nothing Then
                                ReDim defaultDirectory.AdditionalPermissions(0)
                            Else
                                ReDim Preserve defaultDirectory.AdditionalPermissions(defaultDirectory.AdditionalPermissions.Length)
                            End If

                            defaultDirectory.AdditionalPermissions(defaultDirectory.AdditionalPermissions.Length - 1) = entityDirectory
                        End If
                        'Hide game entity in the VFS root folder.

                        Dim hideEntity As New VirtualDirectorySecurity
                        hideEntity.PermissionType = VirtualFileSystem.PermissionType.RelativeDirectory
                        hideEntity.PermissionMode = VirtualFileSystem.PermissionMode.AllowOnly
                        hideEntity.Permissions = VirtualFileSystem.Permission.None
                        hideEntity.Filters = dcGame.Paths.FilesFolderName


                        ' The folder-hiding rule follows the same rule: it is added only when no
                        ' entry with that filter exists yet.
                        If defaultDirectory.AdditionalPermissions.Where(Function(o) o.Filters = hideEntity.Filters) Is Nothing OrElse
                            defaultDirectory.AdditionalPermissions.Where(Function(o) o.Filters = hideEntity.Filters).Count = 0 Then
                            ReDim Preserve defaultDirectory.AdditionalPermissions(defaultDirectory.AdditionalPermissions.Length)
                            defaultDirectory.AdditionalPermissions(defaultDirectory.AdditionalPermissions.Length - 1) = hideEntity
                        End If
                    End If
                Next

                ' The defaults entry becomes the only element returned.
                ReDim virtualDirectories(0)
                virtualDirectories(0) = defaultDirectory
            End If

        End If

        ' Newtonsoft serialises Nothing as "null", which is what the caller gets when neither
        ' services nor defaults apply.
        Return JsonConvert.SerializeObject(virtualDirectories)
    End Function

End Class
