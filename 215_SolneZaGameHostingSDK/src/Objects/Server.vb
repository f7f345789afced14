' Extends the base server object with game-hosting settings, usage counters and game-availability
' lookups. Most properties read a settings field that GetSettings loads once per instance, and a
' virtual server hands many of them to a copy of its real server returned by GetServerFromCache.
' Service and slot totals are worked out once by CheckValues and then served from fields. Listing
' hostable games takes one of three routes: ask a remote web service, recurse into the file-source
' server, or scan the file provider's root against database game tables. Unless hidden games are
' asked for, the owner's game permissions then filter that list.
Imports SolneZa.GameHosting.SDK.Objects.Extensions
Imports SolneZa.GameHosting.SDK.Web.References
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.FileProviders
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects

Namespace Objects
    ''' <summary>
    ''' Game-hosting view of a server. Its shared lookups rebuild each base server as this type so
    ''' that callers get the extra properties.
    ''' </summary>
    Public Class Server
        Inherits SolneZa.SDK.Objects.Server

        ''' <summary>
        ''' Default game-files roots, used when the settings hold no "GameFilesPath". The constants
        ''' come in pairs, one for each platform path style.
        ''' </summary>
        Public Const DefaultGameFilesDirectory As String = "C:\TCAFiles\Games"
        Public Const DefaultLinuxGameFilesDirectory As String = "/home/solneza/tcafiles/games"

        Public Const DefaultUserFilesDirectory As String = "C:\TCAFiles\Users"
        Public Const DefaultLinuxUserFilesDirectory As String = "/home/solneza/tcafiles/users"

        Public Const DefaultFastDownloadsDirectory As String = "C:\TCAFiles\FastDownloads"
        Public Const DefaultLinuxFastDownloadsDirectory As String = "/home/solneza/tcafiles/fastdownloads"

        ''' <summary>
        ''' The default is written with backslashes. FolderTemplate and FastDownloadFolderTemplate
        ''' convert it to the server's own separator before they return it.
        ''' </summary>
        Public Const DefaultFolderTemplate As String = "$[Service.UserName]\$[Service.ServiceId]\"
        Public Const DefaultFastDownloadUrl As String = "http://fastdownloads.yourdomain.com"

        Public Sub New()
            MyBase.New()
            ' Only the parameterless constructor fills ExcludeReplaceProperties. The ';'-separated
            ' text becomes one array entry per provider or fast-download property name. Servers
            ' built with an id keep whatever the base class sets.
            ExcludeReplaceProperties = "ServerFileProviderId;ServerFileProviderModuleId;ClientFileProviderId;ClientFileProviderModuleId;ClientFileProviderSourceId;FastDownloadFolderTemplate;FastDownloadUrl;FastDownloadSavePath;EnableFastDownload;ClientFastDownloadProviderId;ClientFastDownloadProviderModuleId;ClientFastDownloadProviderSourceId".Split(";".ToCharArray())
        End Sub

        Public Sub New(serverId As Integer)
            MyBase.New(serverId)
        End Sub

        ''' <summary>
        ''' Reads the "DisableNewServices" flag from the game-hosting settings. It defaults to False
        ''' when the key is absent.
        ''' </summary>
        Public ReadOnly Property DisableNewServices As Boolean
            Get
                Return CBool(GetSettings().GetValue("DisableNewServices", False))
            End Get
        End Property

        Public ReadOnly Property GameFilesPath As String
            Get
                ' A virtual server uses its own game-files path only when "VSUseCustomGameFiles"
                ' is set. Otherwise it returns the path of a fresh copy of its real server.
                If IsVirtual AndAlso Not CBool(GetSettings().GetValue("VSUseCustomGameFiles", False)) Then
                    Return GetServerFromCache(RealServerId).GameFilesPath
                Else
                    Return GetSettings().GetValue("GameFilesPath", DefaultGameFilesDirectory).ToString
                End If
            End Get
        End Property

        Public ReadOnly Property VSUseCustomGameFiles As Boolean
            Get
                ' Always False for a real server, whatever the stored flag says.
                ' GetAvailableGameAndVoiceServers and GetFileProviderClient branch on this.
                Return IsVirtual AndAlso CBool(GetSettings().GetValue("VSUseCustomGameFiles", False))
            End Get
        End Property

        Public ReadOnly Property ExtractSpeed As Long
            Get
                ' A virtual server always takes the real server's value. A real server falls back
                ' to 0 when the setting is missing.
                If IsVirtual Then
                    Return GetServerFromCache(RealServerId).ExtractSpeed
                Else
                    Return CLng(GetSettings().GetValue("ExtractSpeed", 0))
                End If
            End Get
        End Property

        ''' <summary>
        ''' Unlike the game-files path, this is never delegated to the real server, so a virtual
        ''' server returns its own setting.
        ''' </summary>
        Public ReadOnly Property UserFilesPath As String
            Get
                Return GetSettings().GetValue("UserFilesPath", DefaultUserFilesDirectory).ToString
            End Get
        End Property

        Public ReadOnly Property FolderTemplate As String
            Get
                ' Both slash styles are turned into the OS separator and any leading separators
                ' are trimmed off. With '/' as separator, the default becomes
                ' "$[Service.UserName]/$[Service.ServiceId]/", and the trailing separator stays
                ' because only the start is trimmed.
                Dim separator As String = SolneZa.SDK.Misc.FileSystem.GetOperatingSystemDirectorySeparator(OperatingSystem)
                Return (CStr(GetSettings().GetValue("FolderTemplate", DefaultFolderTemplate)) _
                    .Replace("/", separator).Replace("\", separator)).TrimStart(CChar(separator))
            End Get
        End Property

        Public ReadOnly Property KeepLocalCopy As Boolean
            Get
                If IsVirtual Then
                    Return GetServerFromCache(RealServerId).KeepLocalCopy
                Else
                    Return CBool(GetSettings().GetValue("KeepLocalCopy", False))
                End If
            End Get
        End Property

        Public Property LastServiceCreationUtc As Date
            Get
                ' Returns 1 January 1900 when the key has never been written, so any real creation
                ' time compares later.
                Return CDate(GetSettings().GetValue("LastServiceCreationUtc", New Date(1900, 1, 1)))
            End Get
            Set(value As Date)
                ' Stores the time as UTC so that reads and writes share one basis. Writing the
                ' value saves the whole settings object at once, not only this key.
                If value.Kind <> DateTimeKind.Utc Then value = value.ToUniversalTime()
                GetSettings().SetValue("LastServiceCreationUtc", value)
                Me.SaveGameHostingModuleSettings(GetSettings())
            End Set
        End Property

        Public ReadOnly Property EnableFileSharing As Boolean
            Get
                Return CBool(GetSettings().GetValue("EnableFileSharing", False))
            End Get
        End Property

        Public ReadOnly Property EnableFastDownload As Boolean
            Get
                ' Fast-download settings of a virtual server always come from its real server.
                If IsVirtual Then
                    Return GetServerFromCache(RealServerId).EnableFastDownload
                Else
                    Return CBool(GetSettings().GetValue("EnableFastDownload", False))
                End If
            End Get
        End Property

        Public ReadOnly Property ServerFileProviderModuleId As String
            Get
                ' Has no default, so the result is whatever the settings hold for the key,
                ' converted with CStr.
                Return CStr(GetSettings().GetValue("ServerFileProviderModuleId"))
            End Get
        End Property

        Public ReadOnly Property ServerFileProviderId As Integer
            Get
                Return CInt(GetSettings().GetValue("ServerFileProviderId", 0))
            End Get
        End Property

        Public ReadOnly Property ClientFileProviderModuleId As String
            Get
                ' A virtual server with its own game files is pinned to the FileServer module,
                ' provider 1 and the real server as source. The next two properties do the same.
                ' Without custom files, all three are read from the real server.
                If IsVirtual Then
                    If CBool(GetSettings().GetValue("VSUseCustomGameFiles", False)) Then
                        Return "SolneZa.GameHosting.SDK.Objects.FileServer"
                    End If
                    Return GetServerFromCache(RealServerId).ClientFileProviderModuleId
                Else
                    Return CStr(GetSettings().GetValue("ClientFileProviderModuleId", "SolneZa.GameHosting.SDK.Objects.FileServer"))
                End If
            End Get
        End Property

        Public ReadOnly Property ClientFileProviderId As Integer
            Get
                If IsVirtual Then
                    If CBool(GetSettings().GetValue("VSUseCustomGameFiles", False)) Then
                        Return 1
                    End If
                    Return GetServerFromCache(RealServerId).ClientFileProviderId
                Else
                    Return CInt(GetSettings().GetValue("ClientFileProviderId", 1))
                End If
            End Get
        End Property

        Public ReadOnly Property ClientFileProviderSourceId As Integer
            Get
                If IsVirtual Then
                    If CBool(GetSettings().GetValue("VSUseCustomGameFiles", False)) Then
                        Return RealServerId
                    End If
                    Return GetServerFromCache(RealServerId).ClientFileProviderSourceId
                Else
                    ' A stored 0 means "this server". For example, server 42 with no
                    ' "ClientFileProviderSourceId" reports 42 as its file source.
                    Dim fileSourceId As Integer = CInt(GetSettings().GetValue("ClientFileProviderSourceId", 0))
                    If fileSourceId = 0 Then fileSourceId = ServerId
                    Return fileSourceId
                End If
            End Get
        End Property

        Public ReadOnly Property FastDownloadFolderTemplate As String
            Get
                If IsVirtual Then
                    Return GetServerFromCache(RealServerId).FastDownloadFolderTemplate
                Else
                    Dim separator As String = SolneZa.SDK.Misc.FileSystem.GetOperatingSystemDirectorySeparator(OperatingSystem)
                    ' Applies the same separator normalisation as FolderTemplate, and falls back
                    ' to the general default template.
                    Return (CStr(GetSettings().GetValue("FastDownloadFolderTemplate", DefaultFolderTemplate)) _
                            .Replace("/", separator).Replace("\", separator)).TrimStart(CChar(separator))
                End If
            End Get
        End Property

        Public ReadOnly Property FastDownloadSavePath As String
            Get
                If IsVirtual Then
                    Return GetServerFromCache(RealServerId).FastDownloadSavePath
                Else
                    Return GetSettings().GetValue("FastDownloadSavePath", DefaultFastDownloadsDirectory).ToString
                End If
            End Get
        End Property

        Public ReadOnly Property FastDownloadUrl As String
            Get
                If IsVirtual Then
                    Return GetServerFromCache(RealServerId).FastDownloadUrl
                Else
                    Return GetSettings().GetValue("FastDownloadUrl", DefaultFastDownloadUrl).ToString
                End If
            End Get
        End Property

        Public ReadOnly Property ClientFastDownloadProviderModuleId As String
            Get
                ' Any exception, in the cache lookup or in the conversion, yields the FileServer
                ' module default instead of reaching the caller.
                Try
                    If IsVirtual Then
                        Return GetServerFromCache(RealServerId).ClientFastDownloadProviderModuleId
                    Else
                        Return CStr(GetSettings().GetValue("ClientFastDownloadProviderModuleId", "SolneZa.GameHosting.SDK.Objects.FileServer"))
                    End If
                Catch
                    Return "SolneZa.GameHosting.SDK.Objects.FileServer"
                End Try
            End Get
        End Property

        Public ReadOnly Property ClientFastDownloadProviderId As Integer
            Get
                ' Any exception yields provider 1, the same value used when the key is absent.
                Try
                    If IsVirtual Then
                        Return GetServerFromCache(RealServerId).ClientFastDownloadProviderId
                    Else
                        Return CInt(GetSettings().GetValue("ClientFastDownloadProviderId", 1))
                    End If
                Catch
                    Return 1
                End Try
            End Get
        End Property

        Public ReadOnly Property ClientFastDownloadProviderSourceId As Integer
            Get
                Try
                    If IsVirtual Then
                        Return GetServerFromCache(RealServerId).ClientFastDownloadProviderSourceId
                    Else
                        ' As with the client file source, a stored 0 becomes this server's id.
                        ' When an exception is caught, however, the fallback is 0, not ServerId.
                        Dim fileSourceId As Integer = CInt(GetSettings().GetValue("ClientFastDownloadProviderSourceId", 0))
                        If fileSourceId = 0 Then fileSourceId = ServerId
                        Return fileSourceId
                    End If
                Catch
                    Return 0
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Proxy for the remote server-utilities web service. It is created on first use and
        ''' disposed in DisposeObjects.
        ''' </summary>
        Private _serverUtilities As ServerUtilities.ServerUtilities

        Public ReadOnly Property GameHostingUtilitiesService As ServerUtilities.ServerUtilities
            Get
                ' Runs the base class's parent check before any proxy is handed out, on every
                ' access.
                CheckIfParentIsDisabled()

                If _serverUtilities Is Nothing Then
                    ' The proxy is built once and configured for this server by
                    ' WebServiceManager.Configure. Later calls reuse it.
                    _serverUtilities = New Remote.WebServices.ServerUtilities
                    SolneZa.SDK.Remote.WebServices.WebServiceManager.Configure(Me, _serverUtilities)
                End If
                Return _serverUtilities
            End Get
        End Property

        Private _gameAdminService As GameAdmin.GameAdmin

        Public ReadOnly Property GameAdminService As GameAdmin.GameAdmin
            Get
                ' Follows the same lazy create-and-configure pattern as
                ' GameHostingUtilitiesService, with its own field.
                CheckIfParentIsDisabled()

                If _gameAdminService Is Nothing Then
                    _gameAdminService = New Remote.WebServices.GameAdmin
                    SolneZa.SDK.Remote.WebServices.WebServiceManager.Configure(Me, _gameAdminService)
                End If
                Return _gameAdminService
            End Get
        End Property

        ''' <summary>
        ''' -1 marks "not yet counted". CheckValues tests this field together with _numberOfSlots to
        ''' decide whether to count.
        ''' </summary>
        Private _numberOfServices As Integer = -1

        Public ReadOnly Property NumberOfServices As Integer
            Get
                ' The first access to any of the four counters fills all four at once. Later reads
                ' return the cached values for the life of this instance.
                CheckValues()
                Return _numberOfServices
            End Get
        End Property

        ''' <summary>
        ''' Starts at 0 rather than -1. CheckValues increments it only when "SeparateVoiceServices"
        ''' is on.
        ''' </summary>
        Private _numberOfVoiceServices As Integer

        Public ReadOnly Property NumberOfVoiceServices As Integer
            Get
                CheckValues()
                Return _numberOfVoiceServices
            End Get
        End Property

        Private _numberOfSlots As Integer = -1

        Public ReadOnly Property NumberOfSlots As Integer
            Get
                CheckValues()
                Return _numberOfSlots
            End Get
        End Property

        ''' <summary>
        ''' CheckValues overwrites this with the voice slot total. That total stays 0 unless
        ''' "SeparateVoiceSlots" is on.
        ''' </summary>
        Private _numberOfVoiceSlots As Integer = -1

        Public ReadOnly Property NumberOfVoiceSlots As Integer
            Get
                CheckValues()
                Return _numberOfVoiceSlots
            End Get
        End Property

        ''' <summary>
        ''' Limit read straight from settings, with 0 when unset. Nothing in this class compares it
        ''' with NumberOfSlots.
        ''' </summary>
        Public ReadOnly Property MaxSlots As Integer
            Get
                Return CInt(GetSettings().GetValue("MaxSlots", 0))
            End Get
        End Property

        Public ReadOnly Property SkipSuspendedServices As Boolean
            Get
                Return CBool(GetSettings().GetValue("SkipSuspendedServices", False))
            End Get
        End Property

        ''' <summary>
        ''' Backed by the key "SeparateVoiceSlots", although the property name is spelled
        ''' differently.
        ''' </summary>
        Public ReadOnly Property SeparateVoiceSots As Boolean
            Get
                Return CBool(GetSettings().GetValue("SeparateVoiceSlots", False))
            End Get
        End Property

        Public ReadOnly Property MaxVoiceSlots As Integer
            Get
                Return CInt(GetSettings().GetValue("MaxVoiceSlots", 0))
            End Get
        End Property

        Public ReadOnly Property MaxServices As Integer
            Get
                Return CInt(GetSettings().GetValue("MaxServices", 0))
            End Get
        End Property

        Public ReadOnly Property SeparateVoiceServices As Boolean
            Get
                Return CBool(GetSettings().GetValue("SeparateVoiceServices", False))
            End Get
        End Property

        Public ReadOnly Property MaxVoiceServices As Integer
            Get
                Return CInt(GetSettings().GetValue("MaxVoiceServices", 0))
            End Get
        End Property

        ''' <summary>
        ''' A missing game gives 0. Voice games get the voice limit only when voice slots are
        ''' tracked separately; otherwise every game shares MaxSlots.
        ''' </summary>
        Public Function GetMaxSlotsForGameOrVoice(game As Game) As Integer
            If game Is Nothing Then Return 0
            If SeparateVoiceSots And game.IsVoiceServer Then
                Return MaxVoiceSlots
            Else
                Return MaxSlots
            End If
        End Function

        ''' <summary>
        ''' Pairs with GetMaxSlotsForGameOrVoice so that callers compare a limit and a usage figure
        ''' from the same pool.
        ''' </summary>
        Public Function GetNumberOfSlotsForGameOrVoice(game As Game) As Integer
            If game Is Nothing Then Return 0
            If SeparateVoiceSots And game.IsVoiceServer Then
                Return NumberOfVoiceSlots
            Else
                Return NumberOfSlots
            End If
        End Function

        ''' <summary>
        ''' Same choice as the slot methods, but keyed on "SeparateVoiceServices".
        ''' </summary>
        Public Function GetMaxServicesForGameOrVoice(game As Game) As Integer
            If game Is Nothing Then Return 0
            If SeparateVoiceServices And game.IsVoiceServer Then
                Return MaxVoiceServices
            Else
                Return MaxServices
            End If
        End Function

        ''' <summary>
        ''' When voice services are separate, NumberOfServices counts only non-voice services, so
        ''' this returns the matching half.
        ''' </summary>
        Public Function GetNumberOfServicesForGameOrVoice(game As Game) As Integer
            If game Is Nothing Then Return 0
            If SeparateVoiceServices And game.IsVoiceServer Then
                Return NumberOfVoiceServices
            Else
                Return NumberOfServices
            End If
        End Function

        ''' <summary>
        ''' Counts this server's services and slots in one pass over the list and stores the totals
        ''' in the cached fields. It runs only while both sentinel fields are still -1.
        ''' </summary>
        Private Sub CheckValues()
            ' Both fields are set to 0 before counting, so a failure part-way still marks the
            ' counters as computed and keeps partial totals.
            If _numberOfServices = -1 And _numberOfSlots = -1 Then
                _numberOfServices = 0
                _numberOfSlots = 0
                Dim playerCount As Integer, voicePlayerCount As Integer
                Dim svc As Service
                Dim services As ObjectList
                ' The shared security-check flag is switched on for the lookup. Its earlier value
                ' is restored in the Finally block even if the query throws.
                Dim previousGlobalSkipState As Boolean = SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck
                SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck = True
                Try
                    services = Service.GetServicesByServerId(ServerId, True, True)
                    If SeparateVoiceServices Then
                        For Each s As Service In services
                            ' The test passes for any enabled service, and for a disabled one only
                            ' when "SkipSuspendedServices" is off. Each passing service goes to
                            ' the voice or non-voice counter.
                            If s.Startup <> ServiceStartup.Disabled = True Or
                                    (s.Startup = ServiceStartup.Disabled = True And SkipSuspendedServices = False) Then
                                If s.IsVoiceServer Then
                                    _numberOfVoiceServices += 1
                                Else
                                    _numberOfServices += 1
                                End If
                            End If
                        Next
                    ElseIf SkipSuspendedServices Then
                        _numberOfServices = 0
                        For Each s As Service In services
                            If s.Startup <> ServiceStartup.Disabled Then _numberOfServices += 1
                        Next
                    Else
                        ' When suspended services are neither skipped nor split by type, the total
                        ' is simply the list size.
                        _numberOfServices = services.Count
                    End If

                    ' count players
                    playerCount = 0 : voicePlayerCount = 0
                    For Each svc In services
                        ' Slot totals follow the same rules, keyed on the voice-slot flag. For
                        ' example, with skipping on, a disabled 16-slot service adds nothing and
                        ' an enabled 10-slot one adds 10.
                        If SeparateVoiceSots Then
                            If svc.Startup <> ServiceStartup.Disabled = True Or
                                    (svc.Startup = ServiceStartup.Disabled = True And SkipSuspendedServices = False) Then
                                If svc.IsVoiceServer Then
                                    voicePlayerCount += svc.Slots
                                Else
                                    playerCount += svc.Slots
                                End If
                            End If
                        Else
                            If SkipSuspendedServices Then
                                If svc.Startup <> ServiceStartup.Disabled Then playerCount += svc.Slots

                                ' Skips the unconditional addition below, so that a disabled
                                ' service is not counted twice or counted at all.
                                Continue For
                            End If
                            playerCount += svc.Slots
                        End If

                    Next svc

                    _numberOfSlots = playerCount
                    _numberOfVoiceSlots = voicePlayerCount
                Finally
                    SolneZa.SDK.Objects.ObjectBase.GlobalSkipSecurityCheck = previousGlobalSkipState
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Takes the combined list with downloadable games included and removes every non-voice
        ''' game.
        ''' </summary>
        Public Function GetAvailableVoiceServers(includeHidden As Boolean) As ObjectList
            Dim availableGames As ObjectList = GetAvailableGameAndVoiceServers(True, includeHidden)
            Dim tsi_i As Integer
            tsi_i = availableGames.Count - 1
            ' Walks backwards so that a removal never shifts an item that has not yet been
            ' checked.
            Do While tsi_i >= 0
                Dim gameItem As Game = CType(availableGames(tsi_i), Game)
                If Not gameItem.IsVoiceServer Then availableGames.Remove(gameItem)
                tsi_i -= 1
            Loop
            Return availableGames
        End Function

        ''' <summary>
        ''' Mirror of GetAvailableVoiceServers that removes voice games instead.
        ''' </summary>
        Public Function GetAvailableGameServers(includeHidden As Boolean) As ObjectList
            Dim availableGames As ObjectList = GetAvailableGameAndVoiceServers(True, includeHidden)
            Dim tsi_i As Integer
            tsi_i = availableGames.Count - 1
            Do While tsi_i >= 0
                Dim gameItem As Game = CType(availableGames(tsi_i), Game)
                If gameItem.IsVoiceServer Then availableGames.Remove(gameItem)
                tsi_i -= 1
            Loop
            Return availableGames
        End Function


        ''' <summary>
        ''' Picks where the game list comes from. A virtual server with its own files scans locally.
        ''' A local FileServer source under provider 1 defers to the source server. A server other
        ''' than this machine asks its web service. Anything else scans locally.
        ''' </summary>
        Public Function GetAvailableGameAndVoiceServers(includeDownloadable As Boolean, includeHidden As Boolean) As ObjectList
            If IsVirtual AndAlso VSUseCustomGameFiles Then
                'use local copy of games instead
                Return GetAvailableGameAndVoiceServers(includeDownloadable, includeHidden, OperatingSystem)
            Else
                If ClientFileProviderModuleId = "SolneZa.GameHosting.SDK.Objects.FileServer" And
                    ClientFileProviderId = 1 Then
                    ' Builds a server object for the file source. If Find fails to load it, the
                    ' code falls through to the remote-or-local choice below.
                    Dim tmp As New Server With {.ServerId = ClientFileProviderSourceId}
                    If tmp.Find() Then
                        If OperatingSystem = tmp.OperatingSystem Then  'same os, use local federated copy
                            ' With a matching OS, the source server's own list is used, with
                            ' downloadable games excluded. This server's permissions still apply.
                            Dim availableGames As ObjectList = tmp.GetAvailableGameAndVoiceServers(False, includeHidden)
                            If includeHidden Then Return availableGames
                            Return FilterAvailableGamesBasedOnPermissions(availableGames)
                        Else ' different os 
                            ' With a different OS, the source is asked through its web service for
                            ' the ids valid for this server's OS. Those ids are then matched
                            ' against the full game table.
                            Dim gameIds() As Integer =
                                tmp.GameHostingUtilitiesService.GetAvailableGameAndVoiceServers(False, includeHidden, OperatingSystem)
                            Dim allGames As ObjectList = Game.GetGames()
                            Dim trimmedGames As New ObjectList()

                            For Each g As Game In allGames
                                If Array.IndexOf(gameIds, g.GameId) <> -1 Then
                                    trimmedGames.Add(g)
                                End If
                            Next g
                            If includeHidden Then Return trimmedGames
                            Return FilterAvailableGamesBasedOnPermissions(trimmedGames)
                        End If
                    End If
                End If
                ' For a server that is not the one this code runs on, the list comes from that
                ' server's web service as game ids. Ids with no matching Game are dropped.
                If ServerId <> MonitorConfiguration.ThisServerId Then
                    Dim gameIds() As Integer =
                        GameHostingUtilitiesService.GetAvailableGameAndVoiceServers(includeDownloadable, includeHidden)
                    Dim allGames As ObjectList = Game.GetGames()
                    Dim trimmedGames As New ObjectList()
                    For Each g As Game In allGames
                        If Array.IndexOf(gameIds, g.GameId) <> -1 Then
                            trimmedGames.Add(g)
                        End If
                    Next g
                    If includeHidden Then Return trimmedGames
                    Return FilterAvailableGamesBasedOnPermissions(trimmedGames)
                End If
                Return GetAvailableGameAndVoiceServers(includeDownloadable, includeHidden, OperatingSystem)
            End If
        End Function

        ''' <summary>
        ''' Convenience overload that always counts SteamCmd games marked to run after creation as
        ''' installed.
        ''' </summary>
        Public Function GetAvailableGameAndVoiceServers(includeDownloadable As Boolean,
                                                        includeHidden As Boolean, operatingSystem As SolneZa.SDK.Objects.OperatingSystem) _
            As ObjectList
            Return GetAvailableGameAndVoiceServers(includeDownloadable, includeHidden, True, operatingSystem)
        End Function

        ''' <summary>
        ''' Scans the file provider's root folder and the game tables to find games that are
        ''' enabled, visible and installed or downloadable for the given OS. Games that fail any
        ''' test are removed from the list of all games.
        ''' </summary>
        Public Function GetAvailableGameAndVoiceServers(includeDownloadable As Boolean, includeHidden As Boolean,
                                                        includeSteam As Boolean, operatingSystem As SolneZa.SDK.Objects.OperatingSystem) As ObjectList

            Dim webProvider As IFileProviderClient = GetFileProviderClient()
            ' Connect is called before the Try block. The Finally only disconnects a client that
            ' reports itself connected.
            webProvider.Connect()
            Try
                ' The root listing is taken once and reused for every game. Only candidate game
                ' folders are listed again further down.
                Dim folders() As SolneZa.SDK.Web.References.FileSystem.DirectoryInfo = webProvider.GetDirectories()
                Dim files() As SolneZa.SDK.Web.References.FileSystem.FileInfo = webProvider.GetFiles()

                Dim allowCreateDockerPathForNatives = SolneZa.SDK.Utility.GetDatabaseValue("AllowCreateDockerPathForNatives",
                                                                       "false").ToLower() = "true"

                Dim allGames As ObjectList = Game.GetGames()

                Dim database As IDatabaseProvider = DatabaseManager.CreateDatabaseManager
                ' The whole tables are loaded once, and each is keyed by (GameId,
                ' OperatingSystemType) so that Rows.Find can do per-game lookups in memory.
                Dim gameOptions As DataTable = database.Execute("SELECT * FROM [tblGameOptions]")
                Dim gamePaths As DataTable = database.Execute("SELECT * FROM [tblGamePaths]")
                Dim steamConfig As DataTable = database.Execute("SELECT * FROM [tblGameSteamConfig]")
                gameOptions.PrimaryKey = New DataColumn() {
                    gameOptions.Columns("GameId"), gameOptions.Columns("OperatingSystemType")
                }
                gamePaths.PrimaryKey = New DataColumn() {
                    gamePaths.Columns("GameId"), gamePaths.Columns("OperatingSystemType")
                }
                steamConfig.PrimaryKey = New DataColumn() {
                    steamConfig.Columns("GameId"), steamConfig.Columns("OperatingSystemType")
                }
                Dim gameIdentity As DataTable = Nothing

                ' The identity table is needed only for the Docker shortcut below, so the query
                ' runs only when "AllowCreateDockerPathForNatives" reads "true", in any letter
                ' case.
                If allowCreateDockerPathForNatives Then
                    ' only execute query if required
                    gameIdentity = database.Execute("SELECT * FROM [tblGameIdentity]")
                    gameIdentity.PrimaryKey = New DataColumn() {
                        gameIdentity.Columns("GameId"), gameIdentity.Columns("OperatingSystemType")
                    }
                End If

                ' Iterates backwards because the loop removes items from allGames by index.
                For i As Integer = allGames.Count - 1 To 0 Step -1
                    Dim gameItem As Game = CType(allGames(i), Game)
                    Dim gamePath As New GamePaths(gameItem.OperatingSystem)
                    Dim steamGameConfig As New GameSteamConfig
                    Dim gameCleanIdentity As New GameIdentity()

                    ' Each helper object points at the shared table. RowId then picks the row that
                    ' it reads its properties from.
                    gamePath.ObjectData = gamePaths
                    steamGameConfig.ObjectData = steamConfig
                    If allowCreateDockerPathForNatives Then gameCleanIdentity.ObjectData = gameIdentity

                    ' When the game's Linux options row has a nonzero "@GameIdentityAlias", the
                    ' paths row of the aliased game is used. For example, game 12 aliased to 5
                    ' reads row (5, 0).
                    Dim iRow = gameOptions.Rows.Find(New Object() {gameItem.GameId, SolneZa.SDK.Objects.OperatingSystem.Linux})
                    Dim row As DataRow = Nothing

                    If iRow Is Nothing OrElse CInt(iRow("@GameIdentityAlias")) = 0 Then
                        row = gamePaths.Rows.Find(New Object() {gameItem.GameId, 0})
                    Else
                        row = gamePaths.Rows.Find(New Object() {CInt(iRow("@GameIdentityAlias")), 0})
                    End If

                    ' If no paths row is found, RowId stays unset and the helper keeps its default
                    ' state.
                    If Not row Is Nothing Then
                        gamePath.RowId = gamePaths.Rows.IndexOf(row)
                    End If

                    ' The steam configuration follows the same alias rule, but through the game's
                    ' Windows options row.
                    iRow = gameOptions.Rows.Find(New Object() {gameItem.GameId, SolneZa.SDK.Objects.OperatingSystem.Windows})
                    If iRow Is Nothing OrElse CInt(iRow("@GameIdentityAlias")) = 0 Then
                        row = steamConfig.Rows.Find(New Object() {gameItem.GameId, 0})
                    Else
                        row = steamConfig.Rows.Find(New Object() {CInt(iRow("@GameIdentityAlias")), 0})
                    End If

                    If Not row Is Nothing Then
                        steamGameConfig.RowId = steamConfig.Rows.IndexOf(row)
                    End If

                    If allowCreateDockerPathForNatives Then
                        row = gameIdentity.Rows.Find(New Object() {gameItem.GameId, 0})
                        If Not row Is Nothing Then
                            gameCleanIdentity.RowId = gameIdentity.Rows.IndexOf(row)
                        End If

                        ' A game on this server's own OS that runs as Docker is kept at once. It
                        ' skips the OS, visibility, enabled and installed checks.
                        If gameItem.OperatingSystem = Me.OperatingSystem AndAlso
                            gameCleanIdentity.RunAs = RunAs.Docker Then
                            ' So this is a game server in a docker container - why should I care if GamePaths is enabled?
                            Continue For
                        End If
                    End If

                    ' Removes games for another OS, and hidden games unless includeHidden is set.
                    ' Not binds before And, and And before Or.
                    If Not gameItem.OperatingSystem = operatingSystem Or
                        Not gameItem.ShowInCreateList And Not includeHidden Then
                        allGames.RemoveAt(i)
                        Continue For
                    End If

                    ' is enabled
                    If gamePath.FilesFolderName = String.Empty Then
                        allGames.RemoveAt(i)
                        Continue For
                    End If

                    ' is installed
                    Dim installed As Boolean = False

                    ' Downloadable games count as installed only when the provider is the
                    ' FileServer module, provider 1, sourced from this server or its real server.
                    ' They also need steam tooling with a game type, or an external download URL.
                    If includeDownloadable And ClientFileProviderModuleId = "SolneZa.GameHosting.SDK.Objects.FileServer" And
                        ClientFileProviderId = 1 And
                        (ClientFileProviderSourceId = ServerId Or ClientFileProviderSourceId = RealServerId) Then
                        If (steamGameConfig.EnableSteamUpdateTool Or steamGameConfig.EnableSteamCmd) And
                            Not String.IsNullOrEmpty(steamGameConfig.SteamGameType) Then
                            installed = True
                        ElseIf gamePath.EnableExternalDownload AndAlso
                            Not String.IsNullOrEmpty(gamePath.ExternalDownloadUrl) Then
                            installed = True
                        End If
                    End If

                    ' Counts as installed regardless of includeDownloadable and of the provider.
                    If includeSteam _
                        AndAlso steamGameConfig.EnableSteamCmd AndAlso
                            steamGameConfig.ExecuteAfterCreate Then
                        installed = True
                    End If

                    If Not installed Then
                        ' Uses the provider's own name comparison, so that case rules match the
                        ' remote file system.
                        Dim comparison As StringComparison = webProvider.FileSystemStringComparison

                        'check if compressed files exist
                        For extensionIndex As Integer = 0 To CompressionTools.SupportedDecompression.Length - 1
                            ' An archive named "<folder>.<extension>" in the root for any
                            ' supported extension counts as installed. For example, folder
                            ' "cstrike" with extension "zip" matches "cstrike.zip".
                            Dim compressionExtension As String = CompressionTools.SupportedDecompression(extensionIndex)
                            If Array.FindIndex(files,
                                               Function(p) p.Name.Equals(String.Format("{0}.{1}", gamePath.FilesFolderName, compressionExtension),
                                                                         comparison)) <> -1 Then
                                installed = True
                                Exit For
                            End If
                        Next

                        If Not installed Then
                            ' Without an archive, a folder of the same name counts if it holds at
                            ' least one file. Failing that, it counts if it holds a subfolder
                            ' whose name does not start with ".", so a folder with only dot-named
                            ' subfolders does not count.
                            Dim folderIndex As Integer =
                                Array.FindIndex(folders, Function(p) p.Name.Equals(gamePath.FilesFolderName, comparison))
                            If folderIndex <> -1 Then
                                Dim folder As SolneZa.SDK.Web.References.FileSystem.DirectoryInfo = folders(folderIndex)
                                If webProvider.GetFiles(folder.FullName).Length > 0 Then
                                    installed = True
                                ElseIf Array.FindIndex(webProvider.GetDirectories(folder.FullName),
                                                       Function(p) Not p.Name.StartsWith(".", comparison)) <> -1 Then
                                    installed = True
                                End If
                            End If
                        End If
                    End If

                    If Not installed Then allGames.RemoveAt(i)
                Next i

                ' Hidden-inclusive requests skip the permission filter here, as in the other
                ' overload.
                If includeHidden Then Return allGames
                Return FilterAvailableGamesBasedOnPermissions(allGames)
            Finally
                ' Disconnects only a client that is still connected, and does so even when the
                ' scan throws.
                If Not webProvider Is Nothing AndAlso webProvider.Connected Then
                    webProvider.Disconnect()
                End If
            End Try
        End Function

        ''' <summary>
        ''' Limits the list for servers that have an owner. Servers with OwnerId 0 or below return
        ''' the list unchanged.
        ''' </summary>
        Private Function FilterAvailableGamesBasedOnPermissions(availableGames As ObjectList) As ObjectList
            If OwnerId > 0 Then
                ' The owner's "GamePermissionBypass" setting holds game ids as strings. It
                ' defaults to {"true"}, which lets every game through.
                Dim permittedGames() As String =
                    CType(Me.GetGameHostingModuleSettings().GetValue("GamePermissionBypass", New String() {"true"}), _
                          String())
                If permittedGames.Length > 0 Then
                    ' Only the first element is checked for "true". Otherwise a game is kept when
                    ' its id, as a string, is in the array; for example, {"3","7"} keeps games 3
                    ' and 7.
                    If permittedGames(0) = "true" Then
                        Return availableGames
                    Else
                        Dim g As New ObjectList
                        For Each item As Game In availableGames
                            If Array.IndexOf(permittedGames, CStr(item.GameId)) <> -1 Then
                                g.Add(item)
                            End If
                        Next
                        Return g
                    End If
                Else
                    ' An empty permission array yields an empty list, so no game is offered.
                    Return New ObjectList
                End If
            End If
            Return availableGames
        End Function

        ''' <summary>
        ''' Client for the game-files provider, created on first call and reused by this instance.
        ''' </summary>
        Private _fileProviderClient As IFileProviderClient
        Public Function GetFileProviderClient() As IFileProviderClient
            ' A virtual server without its own game files asks a fresh cached copy of its real
            ' server for the client each call, so nothing is stored in this instance.
            If IsVirtual And Not VSUseCustomGameFiles Then
                Return GetServerFromCache(Me.RealServerId).GetFileProviderClient()
            End If
            If _fileProviderClient Is Nothing Then
                Dim provider As New FileProvider(ClientFileProviderModuleId, ClientFileProviderId)
                ' The connector type is resolved by reflection from the provider's class and
                ' assembly names. A missing type or a failed instance throws with that name in the
                ' message.
                Dim connectorType As Type =
                    Type.GetType(provider.ClientClass & "," & provider.ClientAssembly)
                If connectorType Is Nothing Then Throw New Exception(String.Format("Could not find the file provider type {0}.", provider.ClientClass & "," & provider.ClientAssembly))
                _fileProviderClient = CType(Activator.CreateInstance(connectorType), IFileProviderClient)
                If _fileProviderClient Is Nothing Then Throw New Exception(String.Format("Could not create the file provider {0}.", provider.ClientClass & "," & provider.ClientAssembly))

                ' Under the FileServer module, provider 2 takes a FileServer object as source and
                ' roots remote paths at its game-files path. Every other provider gets the source
                ' id and an empty remote root.
                If ClientFileProviderModuleId = "SolneZa.GameHosting.SDK.Objects.FileServer" And ClientFileProviderId = 2 Then
                    Dim wespSource As New SolneZa.SDK.Objects.FileServer(ClientFileProviderSourceId)
                    _fileProviderClient.FileSource = wespSource
                    _fileProviderClient.RemoteRoot = wespSource.GetGameFilesPath()
                Else
                    _fileProviderClient.FileSource = ClientFileProviderSourceId
                    _fileProviderClient.RemoteRoot = ""
                End If

                ' The local root is always this server's game-files path, whichever provider is
                ' used.
                _fileProviderClient.LocalRoot = GameFilesPath
                Return _fileProviderClient
            Else
                Return _fileProviderClient
            End If
        End Function

        ''' <summary>
        ''' Separate cached client for fast downloads, so it never shares state with the game-files
        ''' client.
        ''' </summary>
        Private _fileServerClient As IFileProviderClient
        Public Function GetFastDownloadProviderClient() As IFileProviderClient
            ' Unlike GetFileProviderClient, every virtual server defers to its real server here,
            ' custom game files or not.
            If IsVirtual Then
                Return GetServerFromCache(Me.RealServerId).GetFastDownloadProviderClient()
            End If
            If _fileServerClient Is Nothing Then
                Dim provider As New FileProvider(ClientFastDownloadProviderModuleId, ClientFastDownloadProviderId)
                Dim connectorType As Type =
                    Type.GetType(provider.ClientClass & "," & provider.ClientAssembly)
                If connectorType Is Nothing Then Throw New Exception(String.Format("Could not find the file provider type {0}.", provider.ClientClass & "," & provider.ClientAssembly))
                _fileServerClient = CType(Activator.CreateInstance(connectorType), IFileProviderClient)
                If _fileServerClient Is Nothing Then Throw New Exception(String.Format("Could not create the file provider {0}.", provider.ClientClass & "," & provider.ClientAssembly))
                ' For FileServer provider 2, the root and the fast-download attributes all come
                ' from the FileServer source object.
                If ClientFastDownloadProviderModuleId = "SolneZa.GameHosting.SDK.Objects.FileServer" And ClientFastDownloadProviderId = 2 Then
                    Dim wespSource As New SolneZa.SDK.Objects.FileServer(ClientFastDownloadProviderSourceId)

                    _fileServerClient.FileSource = wespSource
                    _fileServerClient.RemoteRoot = wespSource.GetFastDownloadFilesPath
                    _fileServerClient.Attributes("FastDownloadFolderTemplate") =
                        wespSource.GetFastDownloadFolderTemplate()
                    _fileServerClient.Attributes("EnableFastDownload") = wespSource.IsFastDownloadEnabled()
                    _fileServerClient.Attributes("FastDownloadUrl") =
                        (wespSource.GetGameHostingModuleSettings().GetValue("FastDownloadUrl", String.Empty))
                Else
                    _fileServerClient.FileSource = ClientFastDownloadProviderSourceId
                    ' A local file-system client writes under this server's save path and uses
                    ' this server's own fast-download settings.
                    If TypeOf _fileServerClient Is LocalFileSystem Then
                        _fileServerClient.LocalRoot = FastDownloadSavePath
                        _fileServerClient.Attributes("FastDownloadFolderTemplate") = FastDownloadFolderTemplate
                        _fileServerClient.Attributes("EnableFastDownload") = EnableFastDownload
                        _fileServerClient.Attributes("FastDownloadUrl") = FastDownloadUrl
                    Else
                        _fileServerClient.RemoteRoot = ""
                        ' Other providers take their settings from the source server. Its template
                        ' has backslashes turned into '/', for example
                        ' "$[Service.UserName]/$[Service.ServiceId]/".
                        Dim sourceServer As Server = GetServerFromCache(ClientFastDownloadProviderSourceId)
                        _fileServerClient.Attributes("FastDownloadFolderTemplate") =
                            sourceServer.FastDownloadFolderTemplate.Replace("\"c, "/"c)
                        _fileServerClient.Attributes("EnableFastDownload") = sourceServer.EnableFastDownload
                        _fileServerClient.Attributes("FastDownloadUrl") = sourceServer.FastDownloadUrl
                    End If
                End If
                Return _fileServerClient
            Else
                Return _fileServerClient
            End If
        End Function

        ''' <summary>
        ''' Hides the base lookup and returns a new game-hosting Server filled by CopyTo from the
        ''' cached base server. Settings and lazily built clients on the returned object start
        ''' empty.
        ''' </summary>
        Public Shared Shadows Function GetServerFromCache(serverId As Integer) As Server
            Dim baseServer As SolneZa.SDK.Objects.Server = SolneZa.SDK.Objects.Server.GetServerFromCache(serverId)

            Dim temp As New Server
            baseServer.CopyTo(temp)
            Return temp

        End Function

        ''' <summary>
        ''' This and the following Shadows lookups wrap the matching base query and rebuild each
        ''' result as this type.
        ''' </summary>
        Public Shared Shadows Function GetServers(onlyRealServers As Boolean, search As String) As ObjectList
            Return ConvertToGameHostingSDKList(SolneZa.SDK.Objects.Server.GetServers(0, onlyRealServers, search))
        End Function

        Public Shared Shadows Function GetServersFromDatacenter(datacenterId As Integer) As ObjectList
            Return ConvertToGameHostingSDKList(SolneZa.SDK.Objects.Server.GetServersFromDatacenter(datacenterId))
        End Function

        Public Shared Shadows Function GetEnabledServers() As ObjectList
            Return ConvertToGameHostingSDKList(SolneZa.SDK.Objects.Server.GetEnabledServers())
        End Function

        Public Shared Shadows Function GetEnabledServers(userId As Integer) As ObjectList
            Return ConvertToGameHostingSDKList(SolneZa.SDK.Objects.Server.GetEnabledServers(userId))
        End Function

        Public Shared Shadows Function GetEnabledVirtualServers() As ObjectList
            ' Passing 0 asks the base query for the unfiltered set of enabled virtual servers.
            Return GetEnabledVirtualServers(0)
        End Function

        Public Shared Shadows Function GetEnabledVirtualServers(serverId As Integer) As ObjectList
            Return ConvertToGameHostingSDKList(SolneZa.SDK.Objects.Server.GetEnabledVirtualServers(serverId))
        End Function

        ''' <summary>
        ''' Copies each base server into a new instance of this class, keeping the input order.
        ''' </summary>
        Private Shared Function ConvertToGameHostingSDKList(list As SolneZa.SDK.Objects.ObjectList) As ObjectList
            Dim result As New ObjectList
            For Each tcaServer As SolneZa.SDK.Objects.Server In list
                Dim gameHostingServer As New Server
                tcaServer.CopyTo(gameHostingServer)
                result.Add(gameHostingServer)
            Next
            Return result
        End Function

        Public Shared Shadows Function GetServersByBillingId(billingId As String) As ObjectList
            Return ConvertToGameHostingSDKList(SolneZa.SDK.Objects.Server.GetServersByBillingId(billingId))
        End Function


        ''' <summary>
        ''' Settings cache. It is filled by GetSettings on first use and cleared by PostFind.
        ''' </summary>
        Private config As SolneZa.SDK.Database.XmlField

        ''' <summary>
        ''' Nearly every setting property goes through here, so the module settings are fetched at
        ''' most once per load. LastServiceCreationUtc writes through the same object.
        ''' </summary>
        Public Function GetSettings() As SolneZa.SDK.Database.XmlField
            If config Is Nothing Then config = Me.GetGameHostingModuleSettings()
            Return config
        End Function

        Protected Overrides Sub PostFind()
            ' Clearing the cache after Find loads a record makes the next GetSettings read that
            ' record's settings, not the previous one's.
            config = Nothing
            MyBase.PostFind()
        End Sub

        Protected Overrides Sub DisposeObjects()
            MyBase.DisposeObjects()

            ' Disposes both web-service proxies and clears the fields, so a later property access
            ' would build new ones.
            If Not _serverUtilities Is Nothing Then
                _serverUtilities.Dispose()
                _serverUtilities = Nothing
            End If
            If Not _gameAdminService Is Nothing Then
                _gameAdminService.Dispose()
                _gameAdminService = Nothing
            End If
        End Sub

    End Class

End Namespace
