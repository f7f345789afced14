' Picks a host server for a scheduled task step by narrowing the enabled server list through a
' chain of filters, ranking the survivors, and taking the first one that has files for the
' requested game. The task arguments XML drives everything: GameId, UserId, UserPackageId or
' ApiConfigId, ServerId, DatacenterId, SlotsRequired and StepServerLookupId each switch a filter,
' an input or an output on. Each filter removes failing servers from one shared list and logs
' their ids, so later filters see only survivors. The chosen server is written either into a
' follow-up task step or into this step's response, and a shared running flag plus a lock let only
' one search run at a time.
Imports SolneZa.GameHosting.SDK
Imports SolneZa.GameHosting.SDK.Automation
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.GameHosting.SDK.Objects.Extensions
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.TaskScheduler.SDK.Objects
Imports SolneZa.SDK.Misc
Imports Server = SolneZa.GameHosting.SDK.Objects.Server
Imports Service = SolneZa.GameHosting.SDK.Objects.Service
Imports ApiConfig = SolneZa.SDK.Objects.ApiConfig
Imports UserPackage = SolneZa.SDK.Objects.UserPackage

Partial Public Class AutomationProcesses
    Inherits SolneZa.TaskScheduler.ModuleApi.StepBase

    ''' <summary>
    ''' Any failure surfaces as an exception with a resource message; it leaves through the outer
    ''' Finally, so the running flag is cleared whether the search succeeds or not.
    ''' </summary>
    Private Sub FindGameServer()
        Try
            ' Polls until no other search holds the flag; Thread.Sleep takes the value parsed from
            ' Random.RandomNumber(5) as milliseconds between checks.
            While _findGameServerRunning
                Threading.Thread.Sleep(Integer.Parse(Random.RandomNumber(5)))
            End While

            ' The flag test above and this assignment are separate steps, so two callers can both
            ' get past the wait loop; the lock is what serializes the search, and the flag makes
            ' later callers wait in the sleep loop.
            SyncLock _findGameServerRunningLock
                _findGameServerRunning = True

                ' Get steps 
                Dim xmlDoc As New XmlField(Me.Arguments.Arguments)
                Dim db = DatabaseManager.CreateDatabaseManager()

                ' Get the server to create on
                Dim selectedServer As Server = Nothing
                Dim g As Game = Nothing

                ' g stays Nothing when no GameId is given, and the operating system, supported
                ' games, slot, instance, per-game limit and library-file checks below are then
                ' skipped.
                If xmlDoc.HasValue("GameId") Then
                    g = New Game(CInt(xmlDoc.GetValue("GameId")))
                End If

                Dim currentUserPackage As UserPackage = Nothing
                Dim currentGamePackage As GamePackage = Nothing

                ' Get the list of servers to select from
                Dim servers As New ObjectList
                ' -1 stands for "no user": it switches off the owner match in the ServerId filter
                ' and limits the owner filter to public servers with OwnerId 0.
                Dim userId As Integer = -1
                Dim usingUserPackage As Boolean = False
                ' Only read when a user package is in use; it then turns on the check that one of
                ' the server's IPs belongs to the package's user.
                Dim canShareIPs As Boolean = False

                Dim objectWhere As New WhereList
                Dim objectColumns As New ColumnList

                ' Get the real server Id list for condition checking
                objectWhere.Add("ObjectType", "Server")
                ' The distinct ObjectId values of Server rows with ObjectDeleted equal to 1 form
                ' the id set used by the real-server check further down.
                objectWhere.Add("ObjectDeleted", 1)
                objectColumns.Add("ObjectId")

                ' NOTES: Only base server Id will be stored inside this table, so the virtual server with server users should only check with its base server Id.
                Dim serverIdTable = db.TableSelect(New SelectInfo() With {.Distinct = True}, objectColumns, New TableList("Objects"), objectWhere, New OrderList())
                ' Use Server Id as the primary key to get the fastest SELECT in the Datatable
                serverIdTable.PrimaryKey = New DataColumn() {serverIdTable.Columns.Item(0)}

                ' This block only confirms that a positive numeric UserId exists, throwing when it
                ' does not; it never assigns userId, and non-numeric or non-positive values are
                ' ignored.
                If xmlDoc.HasValue("UserId") Then

                    If IsNumeric(xmlDoc("UserId")) Then
                        Dim userIdValue = CInt(xmlDoc("UserId"))
                        If userIdValue > 0 Then
                            Dim u As New User
                            u.UserId = userIdValue
                            If Not u.Find() Then
                                Throw New Exception(String.Format("Unable to find UserId: {0}!", userIdValue))
                            End If
                        End If
                    End If

                End If

                ' A positive UserPackageId takes precedence over ApiConfigId; the package supplies
                ' the owner user id, the allowed server ids and the selection method.
                If xmlDoc.GetValue("UserPackageId") IsNot Nothing AndAlso CInt(xmlDoc.GetValue("UserPackageId")) > 0 Then
                    currentUserPackage = New UserPackage(CInt(xmlDoc.GetValue("UserPackageId")))
                    userId = currentUserPackage.UserId
                    currentGamePackage = New GamePackage(currentUserPackage.PackageId)
                    WriteDebugLog($"Using the user package '{currentGamePackage.PackageId}' to find the available servers. ServerIds: {String.Join(",", currentGamePackage.ServerIds)}, ServerSelectionMethod: '{currentGamePackage.ServerSelectionMethod.ToString()}'")
                    usingUserPackage = True

                    ' g is dereferenced here, so this branch expects GameId in the arguments; the
                    ' sharing flag comes from the voice or the game setting depending on the game
                    ' type.
                    If g.IsVoiceServer Then
                        canShareIPs =
                            CBool(currentUserPackage.GetGameHostingModuleSettings()("Voice_CanShareIPs"))
                    Else
                        canShareIPs = CBool(currentUserPackage.GetGameHostingModuleSettings()("Game_CanShareIPs"))
                    End If
                Else
                    ' Without a package, the ApiConfig named by ApiConfigId fills a fresh
                    ' GamePackage with server ids and a selection method, and userId stays -1.
                    Dim config As New ApiConfig(CInt(xmlDoc.GetValue("ApiConfigId")))
                    currentGamePackage = New GamePackage()
                    currentGamePackage.ServerIds = config.GetServerIds()
                    currentGamePackage.ServerSelectionMethod = config.GetServerSelectionMethod()
                    WriteDebugLog($"Using the API config '{CInt(xmlDoc.GetValue("ApiConfigId"))}' to find the available servers. ServerIds: {String.Join(",", currentGamePackage.ServerIds)}, ServerSelectionMethod: '{currentGamePackage.ServerSelectionMethod.ToString()}'")
                End If

                Dim packageServerIds As String() = currentGamePackage.ServerIds
                ' Set only by the ServerId filter below; when True the datacenter filter is
                ' skipped.
                Dim serverFound As Boolean = False
                ' An empty id list is an error; a list whose first entry is "*" means any server
                ' in the package filter below.
                If packageServerIds.Count = 0 Then
                    Throw New Exception(Resources.AutomationProcesses.Message_NoServersSelectedInPackageFormat(currentGamePackage.PackageId))
                End If

                ' Every filter below removes from this list in place, walking it from the end so a
                ' removal never shifts an index that has not been visited yet.
                Dim allServers = Server.GetEnabledServers()

                ' Keep only the user specified server id
                If xmlDoc.HasValue("ServerId") Then
                    ' With an explicit ServerId only that server survives, and only if userId is
                    ' -1 or its owner matches. Example: ServerId 7 with userId -1 keeps server 7
                    ' whatever its owner; with userId 12 it keeps server 7 only when OwnerId is
                    ' 12.
                    For i = allServers.Count - 1 To 0 Step -1
                        Dim item As Server = allServers(i)
                        If item.ServerId = CInt(xmlDoc.GetValue("ServerId")) AndAlso (userId = -1 Or item.OwnerId = userId) Then
                            serverFound = True
                        Else
                            allServers.Remove(item)
                        End If
                    Next
                End If

                ' find servers that is not enabled
                Dim removedIds = New List(Of String)
                ' removedIds is rebuilt before each filter so each debug line lists only the ids
                ' that filter dropped.
                For i = allServers.Count - 1 To 0 Step -1
                    Dim item As Server = allServers(i)
                    If item.Enabled = False Then
                        removedIds.Add(item.ServerId)
                        allServers.Remove(item)
                    End If
                Next

                If removedIds.Count > 0 Then
                    WriteDebugLog($"Servers filtered by 'Enabled' server property check: {String.Join(",", removedIds.ToArray())}")
                End If

                ' Remove servers where new service creation is disabled
                removedIds = New List(Of String)
                ' Servers flagged to refuse new services are dropped even when they were requested
                ' by ServerId.
                For i = allServers.Count - 1 To 0 Step -1
                    Dim item As Server = allServers(i)
                    If item.DisableNewServices = True Then
                        removedIds.Add(item.ServerId)
                        allServers.Remove(item)
                    End If
                Next

                If removedIds.Count > 0 Then
                    WriteDebugLog($"Servers filtered by 'Disable new services on this server' server property check: {String.Join(",", removedIds.ToArray())}")
                End If

                ' The datacenter filter runs only when no explicit server matched, so a requested
                ' ServerId is accepted from any datacenter.
                If serverFound = False Then
                    removedIds = New List(Of String)
                    ' Remove servers that are not in the specified datacenter
                    For i = allServers.Count - 1 To 0 Step -1
                        Dim item As Server = allServers(i)
                        If item.DatacenterId <> CInt(xmlDoc.GetValue("DatacenterId")) Then
                            removedIds.Add(item.ServerId)
                            allServers.Remove(item)
                        End If
                    Next
                    If removedIds.Count > 0 Then
                        WriteDebugLog($"Servers filtered by 'Datacenter' server check: {String.Join(",", removedIds.ToArray())}")
                    End If
                End If

                ' Remove servers with the wrong OS
                removedIds = New List(Of String)
                ' Only applies with a game: servers whose OperatingSystem differs from the game's
                ' are removed.
                For i = allServers.Count - 1 To 0 Step -1
                    Dim item As Server = allServers(i)
                    If (g IsNot Nothing) Then
                        If item.OperatingSystem <> g.OperatingSystem Then
                            removedIds.Add(item.ServerId)
                            allServers.Remove(item)
                        End If
                    End If
                Next
                If removedIds.Count > 0 Then
                    WriteDebugLog($"Servers filtered by 'Operating System' server check: {String.Join(",", removedIds.ToArray())}")
                End If
                removedIds = New List(Of String)
                'USERCHECK
                For i = allServers.Count - 1 To 0 Step -1
                    Dim item As Server = allServers(i)
                    If (item.OwnerId = 0 Or item.OwnerId = userId) = False Then
                        removedIds.Add(item.ServerId)
                        allServers.Remove(item)
                    End If
                Next

                If removedIds.Count > 0 Then
                    WriteDebugLog($"Servers filtered by 'Users' server check: {String.Join(",", removedIds.ToArray())}")
                End If

                removedIds = New List(Of String)
                For i = allServers.Count - 1 To 0 Step -1
                    Dim item As Server = allServers(i)
                    ' Ids are compared as strings, and only the first entry is tested for "*":
                    ' {"*"} admits every server, while {"3","*"} admits only server 3.
                    If (packageServerIds(0) <> "*" AndAlso Array.IndexOf(packageServerIds, CStr(item.ServerId)) = -1) Then
                        removedIds.Add(item.ServerId)
                        allServers.Remove(item)
                    End If
                Next

                If removedIds.Count > 0 Then
                    If usingUserPackage = True Then
                        WriteDebugLog($"Servers filtered by 'Game package' server check: {String.Join(",", removedIds.ToArray())}")
                    Else
                        WriteDebugLog($"Servers filtered by 'Game package' server check: {String.Join(",", removedIds.ToArray())}")
                    End If
                End If

                removedIds = New List(Of String)
                ' If the real server is not in  the current database of real servers, remove it from the list and do not continue processing it
                For i = allServers.Count - 1 To 0 Step -1
                    Dim item As Server = allServers(i)
                    ' A virtual server is looked up by its RealServerId and a physical one by its
                    ' ServerId; the primary key set on the table makes Rows.Find a key lookup that
                    ' returns Nothing for ids outside the queried set.
                    If (serverIdTable.Rows.Find(IIf(item.IsVirtual = True, item.RealServerId, item.ServerId)) Is Nothing) Then
                        removedIds.Add(item.ServerId)
                        allServers.Remove(item)
                    End If
                Next

                If removedIds.Count > 0 Then
                    WriteDebugLog($"Servers filtered by 'Virtual server should always have its root server Id in the available server list' server check: {String.Join(",", removedIds.ToArray())}")
                End If

                removedIds = New List(Of String)
                ' Remove server if it doesnt support the requested game
                For i = allServers.Count - 1 To 0 Step -1
                    Dim item As Server = allServers(i)
                    ' A missing setting defaults to {"*"}, meaning every game; an empty array
                    ' admits no game. Example: {"10","22"} keeps the server for GameId 22 and
                    ' removes it for GameId 5.
                    Dim supportedGames As String() = item.GetGameHostingModuleSettings().GetValue("GameHostingModule_SupportedGames", New String() {"*"})
                    If g IsNot Nothing Then
                        Dim power = supportedGames.Length > 0 AndAlso ((supportedGames(0) = "*") Or Array.IndexOf(supportedGames, CStr(g.GameId)) <> -1)
                        If Not power Then
                            removedIds.Add(item.ServerId)
                            allServers.Remove(item)
                        End If
                    End If
                Next

                If removedIds.Count > 0 Then
                    WriteDebugLog($"Servers filtered by 'Game Hosting Module' server check: {String.Join(",", removedIds.ToArray())}")
                End If

                removedIds = New List(Of String)
                ' Remove server if it contains too many slots already
                For i = allServers.Count - 1 To 0 Step -1
                    Dim item As Server = allServers(i)
                    If (g IsNot Nothing AndAlso xmlDoc.HasValue("SlotsRequired")) Then
                        ' A maximum of 0 means unlimited. Otherwise used plus required must not
                        ' exceed the maximum: max 100, used 90 and SlotsRequired 10 gives 100 and
                        ' stays; SlotsRequired 11 gives 101 and is removed.
                        If (item.GetMaxSlotsForGameOrVoice(g) <> 0 AndAlso item.GetNumberOfSlotsForGameOrVoice(g) + CInt(xmlDoc.GetValue("SlotsRequired", 0)) > item.GetMaxSlotsForGameOrVoice(g)) Then
                            removedIds.Add(item.ServerId)
                            allServers.Remove(item)
                        End If
                    End If
                Next

                If removedIds.Count > 0 Then
                    WriteDebugLog($"Servers filtered by 'Slots per instance' server check: {String.Join(",", removedIds.ToArray())}")
                End If

                removedIds = New List(Of String)
                ' Remove server if it contains too many services  already
                For i = allServers.Count - 1 To 0 Step -1
                    Dim item As Server = allServers(i)
                    If (g IsNot Nothing) Then
                        ' A maximum of 0 means unlimited; otherwise a server is full once its
                        ' count reaches the maximum, so max 5 with 5 services is removed and with
                        ' 4 is kept.
                        If (item.GetMaxServicesForGameOrVoice(g) <> 0 AndAlso item.GetNumberOfServicesForGameOrVoice(g) >= item.GetMaxServicesForGameOrVoice(g)) Then
                            removedIds.Add(item.ServerId)
                            allServers.Remove(item)
                        End If
                    End If
                Next

                If removedIds.Count > 0 Then
                    WriteDebugLog($"Servers filtered by 'Maximum instances' server check: {String.Join(",", removedIds.ToArray())}")
                End If

                If g IsNot Nothing Then
                    removedIds = New List(Of String)
                    ' Check server-specific max game instances
                    For i = allServers.Count - 1 To 0 Step -1
                        Dim item As Server = allServers(i)
                        Dim settings As XmlField = item.GetGameHostingModuleSettings()
                        ' The limit is a per-game setting on the server, for example
                        ' Game_MaxInstances_22 for GameId 22.
                        Dim maxInstancesKey As String = $"Game_MaxInstances_{g.GameId}"
                        Dim ok As Boolean = True

                        ' ok stays True when the key is missing or not numeric, so the server is
                        ' kept. A set limit is compared strictly: limit 3 keeps a server whose
                        ' counted services are 2 and removes one with 3; voice games count voice
                        ' services, others game services.
                        If settings.HasValue(maxInstancesKey) AndAlso IsNumeric(settings(maxInstancesKey)) Then
                            Dim maxInstances = CInt(settings(maxInstancesKey))
                            Dim query As New ApiQueryInfo()
                            query.Where = String.Format("", g.GameId, item.ServerId)
                            If g.IsVoiceServer Then
                                ok = maxInstances > Service.GetVoiceServices(DatabaseManager.ApiToCustomQueryInfo(query, "", "")).Count
                            Else
                                ok = maxInstances > Service.GetGameServices(DatabaseManager.ApiToCustomQueryInfo(query, "", "")).Count
                            End If
                        End If
                        If Not ok Then
                            removedIds.Add(item.ServerId)
                            allServers.Remove(item)
                        End If
                    Next
                    If removedIds.Count > 0 Then
                        WriteDebugLog($"Servers filtered by 'Maximum instances of game {g.ShortNameWithOperatingSystem}' server check: {String.Join(",", removedIds.ToArray())}")
                    End If
                End If

                removedIds = New List(Of String)
                For i = allServers.Count - 1 To 0 Step -1
                    Dim item As Server = allServers(i)
                    ' noIps is cleared by the first IP that can host the requested kind; a server
                    ' with no IPs, or none enabled for game (or, for voice games, voice) hosting,
                    ' is removed. Without a game any IP counts.
                    Dim noIps As Boolean = True
                    For Each ip As ServerIp In item.ServerIps
                        'LoadBalancing:
                        ' We've already verified that if they want a game server, the UserId matches the passed in userID in the Initial query for Server Ids
                        ' or that more specifically we've already ensured that all servers being considered share the same user id as the one we're creating for.
                        ' No need to check again in this function for the User Id, if the user owns all of the servers.

                        If g Is Nothing OrElse
                           ((g.IsVoiceServer = False And ip.IsGameHostingEnabled()) Or
                           (g.IsVoiceServer = True And ip.IsVoiceHostingEnabled())) Then
                            noIps = False
                            Exit For
                        End If
                    Next
                    If noIps = True Then
                        removedIds.Add(item.ServerId)
                        allServers.Remove(item)
                    End If
                Next

                If removedIds.Count > 0 Then
                    WriteDebugLog($"Servers filtered by 'Maximum IP check for user' server check: {String.Join(",", removedIds.ToArray())}")
                End If

                ' Builds the candidate list from the survivors. For an explicit ServerId it
                ' repeats the OS, owner and instance checks and stops after adding that server.
                For Each item As Server In allServers
                    WriteDebugLog($"Server {item.ServerId} ({item.Name})")

                    ' After the ServerId filter only the requested server can still be in the
                    ' list, so at most one server is added on this path.
                    If xmlDoc.HasValue("ServerId") Then
                        If item.ServerId = CInt(xmlDoc.GetValue("ServerId")) Then
                            WriteDebugLog($"Found server {item.ServerId} in database with specified serverId.")

                            If g Is Nothing OrElse item.OperatingSystem = g.OperatingSystem Then

                                ' Same owner rule as the user check above: public, or owned by
                                ' userId.
                                If item.OwnerId = 0 Or item.OwnerId = userId Then

                                    ' If the server is the correct OS, if its public service or owned by the specified UserSettings then we add the server
                                    If g Is Nothing OrElse
                                         item.GetMaxServicesForGameOrVoice(g) = 0 OrElse
                                         item.GetNumberOfServicesForGameOrVoice(g) < item.GetMaxServicesForGameOrVoice(g) Then
                                        servers.Add(item)
                                        WriteDebugLog(
                                            $"Adding server {item.ServerId} ('{item.Name}' - {item.GetNumberOfSlotsForGameOrVoice(g)}/{item.GetMaxSlotsForGameOrVoice(g)} slots, {item.GetNumberOfServicesForGameOrVoice(g)}/{item.GetMaxServicesForGameOrVoice(g)} instances, {item.PeakCPU} CPU, {item.PeakMemoryMB} MB memory)")
                                        Exit For
                                    Else
                                        WriteDebugLog(
                                            $"The server '{item.GetNumberOfServicesForGameOrVoice(g)}/ {item.GetMaxServicesForGameOrVoice(g)}' has too many instances.")
                                    End If

                                Else
                                    WriteDebugLog("Server does not match specified UserSettings id.")
                                End If
                            Else
                                WriteDebugLog("Server does not match the correct operating system.")
                            End If
                        End If
                    Else

                        ' With a user package whose sharing setting is on, a server is added only
                        ' if one of its IPs belongs to the package's user with the matching
                        ' hosting type enabled; in every other case each survivor is added.
                        If usingUserPackage And canShareIPs Then
                            'make sure that the user can create the game on this server
                            '(If they are using a package that disallows Servers with their assigned IP)
                            'Loop through ServerIps to make sure the user can create on one of those ips before deciding the global server is available
                            'For Custom Packages the admin may specify in the package what servers work.
                            Dim UserCanUseOnServer = False
                            For Each userIp As ServerIp In item.ServerIps

                                ' IPs assigned to other users are skipped, so a server with no IP
                                ' for this user is not added.
                                If userIp.UserId = currentUserPackage.UserId Then

                                    'Some packages disable sharing ips between game and voice.
                                    '(This would prevent a game package from having 2 user accounts applying to the same voice services
                                    If g.IsVoiceServer Then
                                        ' For voice games an IP without voice hosting is skipped
                                        ' with Continue For so the user's remaining IPs are still
                                        ' tried; for game servers the loop stops at the first IP
                                        ' with game hosting enabled.
                                        UserCanUseOnServer = userIp.IsVoiceHostingEnabled()
                                        If UserCanUseOnServer = False Then
                                            Continue For
                                        End If
                                    Else
                                        UserCanUseOnServer = userIp.IsGameHostingEnabled()
                                    End If
                                    If UserCanUseOnServer = True Then
                                        Exit For
                                    End If
                                End If
                            Next

                            If UserCanUseOnServer = True Then
                                servers.Add(item)
                                WriteDebugLog(
                                        $"Adding server {item.ServerId} ('{item.Name}' - {item.GetNumberOfSlotsForGameOrVoice(g)}/{item.GetMaxSlotsForGameOrVoice(g)} slots, {item.GetNumberOfServicesForGameOrVoice(g)}/{item.GetMaxServicesForGameOrVoice(g)} instances, {item.PeakCPU} CPU, {item.PeakMemoryMB} MB memory)")
                            Else
                                WriteDebugLog($"The UserSettings can not create on this server because none of this server's Ips are assigned to the user.")
                            End If
                        Else
                            servers.Add(item)
                        WriteDebugLog(
                            $"Adding server {item.ServerId} ('{item.Name}' - {item.GetNumberOfSlotsForGameOrVoice(g)}/{item.GetMaxSlotsForGameOrVoice(g)} slots, {item.GetNumberOfServicesForGameOrVoice(g)}/{item.GetMaxServicesForGameOrVoice(g)} instances, {item.PeakCPU} CPU, {item.PeakMemoryMB} MB memory)")

                        End If

                    End If
                Next

                ' Identify the datacenter for the error messages
                If servers.Count = 0 Then
                    ' The error names the datacenter only when a positive DatacenterId was given;
                    ' otherwise the name is passed as an empty string.
                    If CInt(xmlDoc.GetValue("DatacenterId")) > 0 Then
                        Dim selectedDatacenter As New Datacenter(CInt(xmlDoc.GetValue("DatacenterId")))

                        Throw New Exception(Resources.AutomationProcesses.Message_NoServersFoundFormat(g.OperatingSystem,
                                                                                                        selectedDatacenter.Name))
                    End If

                    Throw New Exception(Resources.AutomationProcesses.Message_NoServersFoundFormat(g.OperatingSystem,
                                                                                            String.Empty))
                End If

                WriteDebugLog($"Found {servers.Count} servers matching criteria for " & currentGamePackage.ServerSelectionMethod.ToString())
                ' Sorting runs only with two or more candidates, so a single candidate is used
                ' even when its selection method has no case below.
                If servers.Count > 1 Then
                    ' Each method sorts by TotalInstances and then by a second field; the second
                    ' sort decides the final order, and the TotalInstances order among ties
                    ' remains only if ObjectList.Sort is stable.
                    Select Case currentGamePackage.ServerSelectionMethod
                        Case ServerSelectionMethod.RoundRobin
                            ' Round robin orders by TotalInstances alone, so the server with the
                            ' fewest instances is tried first.
                            servers.Sort(Arrays.SortArray("TotalInstances", Helper.Sorting.SortDirection.Ascending))
                            WriteDebugLog($"After sorting by 'TotalInstances' field ascending:")
                        Case ServerSelectionMethod.MostSlots
                            servers.Sort(Arrays.SortArray("TotalInstances", Helper.Sorting.SortDirection.Ascending))
                            servers.Sort(Arrays.SortArray("PeakCpuUsed", Helper.Sorting.SortDirection.Ascending))
                            WriteDebugLog($"After sorting by 'TotalInstances' and then 'AllocatedSlots' fields ascending:")
                        Case ServerSelectionMethod.MostServices
                            servers.Sort(Arrays.SortArray("TotalInstances", Helper.Sorting.SortDirection.Ascending))
                            servers.Sort(Arrays.SortArray("PeakMemoryMbUsed", Helper.Sorting.SortDirection.Ascending))
                            WriteDebugLog($"After sorting by 'TotalInstances' and then 'PeakMemoryMbUsed' fields ascending:")
                        Case ServerSelectionMethod.CPULoadBalancing
                            servers.Sort(Arrays.SortArray("TotalInstances", Helper.Sorting.SortDirection.Ascending))
                            ' Descending order puts the server with the highest PeakCpuUsed first;
                            ' the memory variant below does the same with PeakMemoryMbUsed.
                            servers.Sort(Arrays.SortArray("PeakCpuUsed", Helper.Sorting.SortDirection.Descending))
                            WriteDebugLog($"After sorting by 'TotalInstances' and then 'PeakCpuUsed' fields descending:")
                        Case ServerSelectionMethod.MemoryLoadBalancing
                            servers.Sort(Arrays.SortArray("TotalInstances", Helper.Sorting.SortDirection.Ascending))
                            servers.Sort(Arrays.SortArray("PeakMemoryMbUsed", Helper.Sorting.SortDirection.Descending))
                            WriteDebugLog($"After sorting by 'TotalInstances' and then 'PeakMemoryMbUsed' fields descending:")
                        Case ServerSelectionMethod.LessSlots
                            servers.Sort(Arrays.SortArray("TotalInstances", Helper.Sorting.SortDirection.Ascending))
                            servers.Sort(Arrays.SortArray("AllocatedSlots", Helper.Sorting.SortDirection.Ascending))
                        Case ServerSelectionMethod.LessServices
                            servers.Sort(Arrays.SortArray("TotalInstances", Helper.Sorting.SortDirection.Ascending))
                            servers.Sort(Arrays.SortArray("TotalServers", Helper.Sorting.SortDirection.Ascending))
                        ' Any other selection method throws, ending the search before a server is
                        ' chosen.
                        Case Else
                            Throw New NotImplementedException(currentGamePackage.ServerSelectionMethod.ToString())
                    End Select
                End If

                ' Builds the comma-separated ids in their final order, only when debug is on, so
                ' the order can be matched against the file checks that follow.
                If Utility.IsDebugEnabled() AndAlso servers.Count > 1 Then
                    Dim serverIds As String = Nothing
                    For i = 0 To servers.Count - 1
                        Dim item As Server = CType(servers.Item(i), Server)
                        If serverIds Is Nothing Then
                            serverIds = item.ServerId
                        Else
                            serverIds = $"{serverIds},{item.ServerId}"
                        End If
                    Next
                    WriteDebugLog($"Sorted server Ids: {serverIds}")
                End If

                ' Check if the chosen serverIds have enough files
                ' NOTES: The server order is important at the moment. So we should always use the same order for all searching processes.
                For i = 0 To servers.Count - 1
                    ' Candidates are tried in sorted order and the first acceptable one wins, so
                    ' the ranking above decides the host.
                    Dim item As Server = CType(servers.Item(i), Server)
                    Try
                        WriteDebugLog($"Checking server {item.ServerId} ('{item.Name}') for files")
                        ' A server reporting no libraries, or Nothing, is skipped without an
                        ' error.
                        Dim libraries As ObjectList = item.GetAvailableGameAndVoiceServers(True, True)

                        If libraries Is Nothing OrElse libraries.Count = 0 Then
                            WriteDebugLog($"The server contains no libraries; skipping.")
                        Else
                            ' Without a game, the first candidate that reports any library is
                            ' selected.
                            If g Is Nothing Then
                                ' If "g" is nothing, it means the task do not care game specified things (game files). So simply return.
                                selectedServer = item
                                Exit For
                            ElseIf libraries.FindByKey(g.GameId) Is Nothing Then
                                If selectedServer Is Nothing Then
                                    ' "selectedServer" is nothing means that we still could not find a server to host the game, so logging Debug message for user.
                                    WriteDebugLog($"The server doesn't contain files for {g.ShortNameWithOperatingSystem}.")
                                End If
                            Else
                                ' If both "g" and "libraries" are not nothing, it means we have to check if the game files are avaiable for this server, here we check the script file, too.
                                Try
                                    ' A server holding the game's library must also pass
                                    ' CheckGameServerPorts; a False result or an exception moves
                                    ' on to the next candidate, and that exception is only written
                                    ' to the debug log.
                                    If item.GameHostingUtilitiesService.CheckGameServerPorts(g.GameId, String.Empty, -1) Then
                                        selectedServer = item
                                        Exit For
                                    Else
                                        ' There will be no exception if there is no error for checking the ports
                                        WriteDebugLog($"The server doesn't contain files for {g.ShortNameWithOperatingSystem}")
                                    End If
                                Catch ex As Exception
                                    WriteDebugLog(ex.ToString())
                                End Try
                            End If
                        End If
                    Catch ex As Exception
                        ' Any other failure on one server is logged, including to the error log,
                        ' and the search continues with the next candidate.
                        WriteDebugLog(ex.ToString)
                        LogManager.WriteError(ex)
                    End Try
                Next

                ' No candidate passed the file checks; the error names the datacenter from
                ' DatacenterId and the game.
                If selectedServer Is Nothing Then
                    Dim dc As New Datacenter(CInt(xmlDoc.GetValue("DatacenterId")))
                    Throw New Exception(Resources.AutomationProcesses.Message_NoServersFoundWithFilesFormat(g.OperatingSystem, dc.Name, g.Name))
                End If

                WriteDebugLog($"The server has been selected - {selectedServer.ServerId} ('{selectedServer.Name}'). Passing to step {Me.Arguments.TaskId}.{Arguments.StepId}.{xmlDoc.GetValue("StepServerLookupId")}")

                ' Update the steps to create on the newly selected server
                If xmlDoc.HasValue("StepServerLookupId") Then
                    ' The step of the same task named by StepServerLookupId gets the chosen
                    ' ServerId, so that step runs on the selected host.
                    Dim step2 As New TaskStep(Me.Arguments.TaskId, CInt(xmlDoc.GetValue("StepServerLookupId")))
                    step2.ServerId = selectedServer.ServerId

                    Dim temp As New XmlField()

                    ' Forwards UserPackageId from the previous step's response as this step's
                    ' response; a response that fails to parse is ignored by the empty Catch, and
                    ' nothing is set when the key is absent.
                    If Not String.IsNullOrEmpty(Me.Arguments.PreviousStepResponse) Then
                        Try
                            Dim automation As New XmlField(Me.Arguments.PreviousStepResponse)
                            If automation.HasValue("UserPackageId") Then
                                temp.SetValue("UserPackageId", CInt(automation.GetValue("UserPackageId")))
                                Me.SetResponse(temp.ToString())
                            End If

                        Catch ex As Exception

                        End Try
                    End If
                    ' For a physical server the next step's arguments are read as
                    ' GameHostingCreateInfo to copy the server's Affinity and NumaNode, then
                    ' written back; virtual servers leave the arguments untouched.
                    If Not selectedServer.IsVirtual Then
                        Dim info As GameHostingCreateInfo = CType(ObjectXml.XmlToObject(step2.Arguments, GetType(GameHostingCreateInfo)), GameHostingCreateInfo)
                        info.Affinity = selectedServer.Affinity
                        info.NumaNode = selectedServer.NumaNode
                        step2.Arguments = ObjectXml.ObjectToXml(info)
                    End If
                    ' Nothing on step2 is stored until this call, which persists the new ServerId
                    ' and any rewritten arguments together.
                    step2.Save()
                Else
                    ' Without a lookup step, the chosen id is returned as this step's response
                    ' under the ServerId key.
                    Dim tempResponse As New XmlField

                    tempResponse("ServerId") = selectedServer.ServerId
                    Me.SetResponse(tempResponse.ToString())

                End If

            End SyncLock

            WriteDebugLog($"FindGameServer process completed.")

        Finally
            ' Runs on success or failure, after the lock has been released, and lets the next
            ' caller out of its wait loop.
            _findGameServerRunning = False
        End Try
    End Sub

End Class
