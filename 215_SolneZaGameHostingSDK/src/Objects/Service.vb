Imports System.Web
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Database

Namespace Objects

    ''' <summary>
    ''' A game or voice server service: the SDK service row (gsp_Services) with its game, ports,
    ''' slots and variables. Settings the game holds (paths, general, Punkbuster, Steam, identity)
    ''' are read from the service's own row when it has one, else from the game.
    ''' </summary>
    Public Class Service
        Inherits SolneZa.SDK.Objects.Service

        ''' <summary>
        ''' Permission category of game hosting service permissions (see ServicePermissions).
        ''' </summary>
        Public Const ServicePermissionCategory As String = "game"

        Private _game As Game
        Private _variables As SecuredVariables
        Private _paths As GamePaths
        Private _generalConfig As GameGeneralConfig
        Private _punkbuster As GamePunkbusterConfig
        Private _steam As GameSteamConfig
        Private _identity As GameIdentity

#Region "Constructors"

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Throws ServiceNotFoundException when no service has this id.
        ''' </summary>
        Public Sub New(ByVal serviceId As Integer)
            MyBase.New()
            SetValue("ServiceId", serviceId)
            ValidateKeys()
            If Not Find() Then Throw New ServiceNotFoundException(serviceId, String.Format(Resources.Objects.Service.Message_ServiceNotFound, serviceId))
        End Sub

#End Region

#Region "Properties"

        Public Property GameId As Integer
            Get
                Return GetIntegerValue("GameId")
            End Get
            Set(value As Integer)
                SetValue("GameId", value)
                _game = Nothing
            End Set
        End Property

        Public ReadOnly Property Game As Game
            Get
                If _game Is Nothing Then _game = New Game(GameId)
                Return _game
            End Get
        End Property

        Public ReadOnly Property IsVoiceServer As Boolean
            Get
                Return GameId > 0 AndAlso Game.IsVoiceServer
            End Get
        End Property

        Public ReadOnly Property OperatingSystem As SolneZa.SDK.Objects.OperatingSystem
            Get
                Return SolneZa.SDK.Objects.Server.GetServerFromCache(ServerId).OperatingSystem
            End Get
        End Property

        Public Property IpAddress As String
            Get
                Return GetStringValue("IpAddress")
            End Get
            Set(value As String)
                SetValue("IpAddress", value)
            End Set
        End Property

        Public Property GamePort As Integer
            Get
                Return GetIntegerValue("GamePort")
            End Get
            Set(value As Integer)
                SetValue("GamePort", value)
            End Set
        End Property

        ''' <summary>
        ''' 0 means the query answers on the game port.
        ''' </summary>
        Public Property QueryPort As Integer
            Get
                Return GetIntegerValue("QueryPort")
            End Get
            Set(value As Integer)
                SetValue("QueryPort", value)
            End Set
        End Property

        Public Property RConPort As Integer
            Get
                Return GetIntegerValue("RConPort")
            End Get
            Set(value As Integer)
                SetValue("RConPort", value)
            End Set
        End Property

        Public Property Slots As Integer
            Get
                Return GetIntegerValue("Slots")
            End Get
            Set(value As Integer)
                SetValue("Slots", value)
            End Set
        End Property

        ''' <summary>
        ''' Unique id of the game update last installed, empty when none.
        ''' </summary>
        Public Property InstalledUpdate As String
            Get
                Return GetStringValue("InstalledUpdate")
            End Get
            Set(value As String)
                SetValue("InstalledUpdate", value)
            End Set
        End Property

        ''' <summary>
        ''' Unique ids of the installed mods (kept ";"-separated in the InstalledMods column).
        ''' </summary>
        Public Property InstalledMods As String()
            Get
                Return GetStringValue("InstalledMods").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            End Get
            Set(value As String())
                SetValue("InstalledMods", String.Join(";", If(value, New String() {})))
            End Set
        End Property

        ''' <summary>
        ''' Bytes held on the fast download server.
        ''' </summary>
        Public Property FastDownloadUsage As Long
            Get
                Return GetLongValue("FastDownloadUsage")
            End Get
            Set(value As Long)
                SetValue("FastDownloadUsage", value)
            End Set
        End Property

        Public Property FastDownloadFileCount As Integer
            Get
                Return GetIntegerValue("FastDownloadFileCount")
            End Get
            Set(value As Integer)
                SetValue("FastDownloadFileCount", value)
            End Set
        End Property

        ''' <summary>
        ''' When True, GamePermission looks up the service's own permission rows first.
        ''' </summary>
        Public Property CustomPermissionsTemplate As Boolean
            Get
                Return GetIntegerValue("CustomPermissionsTemplate", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("CustomPermissionsTemplate", IIf(value, 1, 0))
            End Set
        End Property

        Public Property EnableGameSwitching As Boolean
            Get
                Return GetIntegerValue("EnableGameSwitching", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("EnableGameSwitching", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' The service's variable values (column Variables), filtered by SecuredVariables.
        ''' </summary>
        Public Property Variables As XmlField
            Get
                If _variables Is Nothing Then _variables = New SecuredVariables(GetStringValue("Variables"), Me)
                Return _variables
            End Get
            Set(value As XmlField)
                SetValue("Variables", If(value Is Nothing, String.Empty, value.ToString()))
                _variables = Nothing
            End Set
        End Property

        ''' <summary>
        ''' The service's address when it is a public IP of its server, else the server's primary IP.
        ''' </summary>
        Public ReadOnly Property PublicIpAddress As String
            Get
                For Each ip As ServerIp In ServerIp.GetIps(ServerId)
                    If ip.IpAddress = IpAddress AndAlso ip.IsPublic Then Return IpAddress
                Next
                Return SolneZa.SDK.Objects.Server.GetServerFromCache(ServerId).PrimaryIp
            End Get
        End Property

        ''' <summary>
        ''' The game key given to the service (see GameKey.GetKeyForService); empty when none.
        ''' </summary>
        Public Property GameKey As String
            Get
                Return GetStringValue("GameKey")
            End Get
            Set(value As String)
                SetValue("GameKey", value)
            End Set
        End Property

        ''' <summary>
        ''' The operating system account the service runs as.
        ''' </summary>
        Public Property RunAsUserName As String
            Get
                Return GetStringValue("RunAsUserName")
            End Get
            Set(value As String)
                SetValue("RunAsUserName", value)
            End Set
        End Property

        ''' <summary>
        ''' The service name without markup.
        ''' </summary>
        Public Property NameNoHtml As String
            Get
                Return GetStringValue("NameNoHtml")
            End Get
            Set(value As String)
                SetValue("NameNoHtml", value)
            End Set
        End Property

        ''' <summary>
        ''' When True the game's branded text is added to the service name.
        ''' </summary>
        Public Property Branded As Boolean
            Get
                Return GetIntegerValue("Branded", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("Branded", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' When True the service runs UnparsedCommandLine instead of the game's command line.
        ''' </summary>
        Public Property OverrideCommandLine As Boolean
            Get
                Return GetIntegerValue("OverrideCommandLine", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("OverrideCommandLine", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' The service's own command line, variables not yet replaced.
        ''' </summary>
        Public Property UnparsedCommandLine As String
            Get
                Return GetStringValue("UnparsedCommandLine")
            End Get
            Set(value As String)
                SetValue("UnparsedCommandLine", value)
            End Set
        End Property

        ''' <summary>
        ''' A private service is hidden from public server lists.
        ''' </summary>
        Public Property [Private] As Boolean
            Get
                Return GetIntegerValue("Private", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("Private", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Ids of the games the owner may switch the service to (";"-separated in the column).
        ''' </summary>
        Public Property GameSwitchingAllowedGames As String()
            Get
                Return GetStringValue("GameSwitchingAllowedGames").Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            End Get
            Set(value As String())
                SetValue("GameSwitchingAllowedGames", String.Join(";", If(value, New String() {})))
            End Set
        End Property

        ''' <summary>
        ''' Processor limit of the service in percent; 0 for none.
        ''' </summary>
        Public Property CpuLimit As Integer
            Get
                Return GetIntegerValue("CpuLimit")
            End Get
            Set(value As Integer)
                SetValue("CpuLimit", value)
            End Set
        End Property

        ''' <summary>
        ''' Memory limit of the service in MB; 0 for none.
        ''' </summary>
        Public Property MemoryLimitMB As Integer
            Get
                Return GetIntegerValue("MemoryLimitMB")
            End Get
            Set(value As Integer)
                SetValue("MemoryLimitMB", value)
            End Set
        End Property

        ''' <summary>
        ''' Virtual memory limit of the service in MB; 0 for none.
        ''' </summary>
        Public Property VirtualMemoryLimitMB As Integer
            Get
                Return GetIntegerValue("VirtualMemoryLimitMB")
            End Get
            Set(value As Integer)
                SetValue("VirtualMemoryLimitMB", value)
            End Set
        End Property

        ''' <summary>
        ''' Password of RunAsUserName, kept encrypted like the identity passwords.
        ''' </summary>
        Public Property RunAsUserPassword As String
            Get
                Dim stored As String = GetStringValue("RunAsUserPassword")
                If String.IsNullOrEmpty(stored) Then Return String.Empty
                Return SolneZa.SDK.Security.Encryption.DecryptString128Bit(stored)
            End Get
            Set(value As String)
                SetValue("RunAsUserPassword", If(String.IsNullOrEmpty(value), String.Empty, SolneZa.SDK.Security.Encryption.EncryptString128Bit(value)))
            End Set
        End Property

        ''' <summary>
        ''' The service's state as the service manager reports it now.
        ''' </summary>
        Public ReadOnly Property ServiceStatus As SolneZa.Interfaces.Server.ServiceStatus
            Get
                Return Status.ServiceStatus
            End Get
        End Property

        ''' <summary>
        ''' Game address and port, e.g. "10.0.0.5:27015".
        ''' </summary>
        Public ReadOnly Property ConnectionInfo As String
            Get
                Return $"{IpAddress}:{GamePort}"
            End Get
        End Property

        Public ReadOnly Property GameShortNameAndConnectionInfo As String
            Get
                Return $"{Game.ShortName} {ConnectionInfo}"
            End Get
        End Property

        ''' <summary>
        ''' The status as last stored by the service manager, without asking the server.
        ''' </summary>
        Public ReadOnly Property StatusFromDb As ServiceStatusInfo
            Get
                Return StatusFromCache
            End Get
        End Property

        Public ReadOnly Property Paths As GamePaths
            Get
                If _paths Is Nothing Then _paths = ServiceOrGameConfig(Function() New GamePaths(Me), Function() Game.Paths)
                Return _paths
            End Get
        End Property

        Public ReadOnly Property GeneralConfig As GameGeneralConfig
            Get
                If _generalConfig Is Nothing Then _generalConfig = ServiceOrGameConfig(Function() New GameGeneralConfig(Me), Function() Game.GeneralConfig)
                Return _generalConfig
            End Get
        End Property

        Public ReadOnly Property Punkbuster As GamePunkbusterConfig
            Get
                If _punkbuster Is Nothing Then _punkbuster = ServiceOrGameConfig(Function() New GamePunkbusterConfig(Me), Function() Game.Punkbuster)
                Return _punkbuster
            End Get
        End Property

        Public ReadOnly Property Steam As GameSteamConfig
            Get
                If _steam Is Nothing Then _steam = ServiceOrGameConfig(Function() New GameSteamConfig(Me), Function() Game.Steam)
                Return _steam
            End Get
        End Property

        Public ReadOnly Property Identity As GameIdentity
            Get
                If _identity Is Nothing Then _identity = ServiceOrGameConfig(Function() New GameIdentity(Me), Function() Game.Identity)
                Return _identity
            End Get
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' The service-level constructors throw when the service has no row of its own.
        ''' </summary>
        Private Shared Function ServiceOrGameConfig(Of T)(serviceConfig As Func(Of T), gameConfig As Func(Of T)) As T
            Try
                Return serviceConfig()
            Catch ex As Exception
                Return gameConfig()
            End Try
        End Function

        Protected Overrides Function PreSave() As Boolean
            If _variables IsNot Nothing AndAlso _variables.Modified Then SetValue("Variables", _variables.ToString())
            Return MyBase.PreSave()
        End Function

        ''' <summary>
        ''' The service's game, query and RCON ports, each once, without unset ones.
        ''' </summary>
        Public Function GetAllPorts() As List(Of Integer)
            Dim ports As New List(Of Integer)
            For Each port As Integer In {GamePort, QueryPort, RConPort}
                If port > 0 AndAlso Not ports.Contains(port) Then ports.Add(port)
            Next
            Return ports
        End Function

        ''' <summary>
        ''' Marks the mod installed and keeps the version that was installed.
        ''' </summary>
        Public Sub AddToInstalledMods(ByVal gameMod As GameMod)
            If Not InstalledMods.Contains(gameMod.UniqueModId) Then InstalledMods = InstalledMods.Concat({gameMod.UniqueModId}).ToArray()
            CustomFields("ModVersion_" & gameMod.UniqueModId) = gameMod.Version
        End Sub

        ''' <summary>
        ''' Marks the mod no longer installed.
        ''' </summary>
        Public Sub RemoveFromInstallMods(ByVal gameMod As GameMod)
            InstalledMods = InstalledMods.Where(Function(id) id <> gameMod.UniqueModId).ToArray()
            CustomFields("ModVersion_" & gameMod.UniqueModId) = Nothing
        End Sub

        ''' <summary>
        ''' Empties the service's root directory on its server, for a clean reinstall.
        ''' </summary>
        Public Sub Wipe(ByVal options As XmlField)
            Dim server As SolneZa.SDK.Objects.Server = SolneZa.SDK.Objects.Server.GetServerFromCache(ServerId)
            If server.FileSystemService.DirectoryExists(RootDirectory) Then server.FileSystemService.DeleteDirectory(RootDirectory)
            server.FileSystemService.CreateDirectory(RootDirectory)
        End Sub

        ''' <summary>
        ''' The version of the mod as installed; 0 when it is not installed or has no version.
        ''' </summary>
        Public Function GetInstalledModVersion(ByVal uniqueModId As String) As Integer
            Dim version As Object = CustomFields("ModVersion_" & uniqueModId)
            If version Is Nothing OrElse Not IsNumeric(version) Then Return 0
            Return CInt(version)
        End Function

        ''' <summary>
        ''' The file access the current user has on the service's folders: administrators the
        ''' service root, sub administrators of the administrator the sub administrator files, everyone
        ''' else the user files.
        ''' </summary>
        Public Function GetDirectorySecurityForCurrentUser() As SolneZa.SDK.VirtualFileSystem.VirtualDirectorySecurity
            Dim user As User = Session.GetCurrentUser()
            Dim folder As String = RootDirectory
            If user.UserType = UserType.SubAdmin AndAlso user.OwnerId = 2 Then
                folder = IO.Path.Combine(RootDirectory, Paths.RelativeSubAdminFiles)
            ElseIf user.UserType <> UserType.Admin Then
                folder = IO.Path.Combine(RootDirectory, Paths.RelativeUserFiles)
            End If
            Return New SolneZa.SDK.VirtualFileSystem.VirtualDirectorySecurity() With {
                .VirtualDirectoryName = ConnectionInfo.Replace(":", "_"),
                .RootPhysicalPath = SolneZa.SDK.Misc.FileSystem.FixAbsolutePath(folder, OperatingSystem),
                .PermissionType = SolneZa.SDK.VirtualFileSystem.PermissionType.Root,
                .Permissions = SolneZa.SDK.VirtualFileSystem.Permission.Read Or SolneZa.SDK.VirtualFileSystem.Permission.Write Or SolneZa.SDK.VirtualFileSystem.Permission.Delete}
        End Function

        Public Function GetPermission(ByVal permissionKey As String) As GamePermission
            Return GetPermission(permissionKey, 0)
        End Function

        ''' <summary>
        ''' With a user id, that user's own row for this service is returned when one exists.
        ''' </summary>
        Public Function GetPermission(ByVal permissionKey As String, ByVal userId As Integer) As GamePermission
            If userId > 0 Then
                Dim userPermission As New GamePermission()
                userPermission.ServiceId = ServiceId
                userPermission.UserId = userId
                userPermission.PermissionKey = permissionKey
                If userPermission.Find() Then Return userPermission
            End If
            Dim permission As New GamePermission(Me, permissionKey)
            If userId > 0 Then permission.UserId = userId
            Return permission
        End Function

        ''' <summary>
        ''' The account the service runs as, from its identity.
        ''' </summary>
        Public Function GetServiceCredentials() As SolneZa.SDK.Security.Credentials
            Return New SolneZa.SDK.Security.Credentials(Identity.UserName, Identity.Password)
        End Function

        ''' <summary>
        ''' A script utility over the service's server, game, owner and the service itself.
        ''' </summary>
        Public Function GetScriptUtility() As SolneZa.SDK.Scripting.ScriptUtility
            Dim server As SolneZa.SDK.Objects.Server = SolneZa.SDK.Objects.Server.GetServerFromCache(ServerId)
            Return New SolneZa.SDK.Scripting.ScriptUtility(New ObjectList(New SolneZa.SDK.Objects.ObjectBase() {server, Game, New User(UserId), Me}))
        End Function

        ''' <summary>
        ''' Writes the service manager's configuration from the service, its game's console and
        ''' its general settings: owner, name, address and ports, stop commands.
        ''' </summary>
        Public Overloads Sub Configure()
            Configure(UserName, GameShortNameAndConnectionInfo, Game.Name, GeneralConfig.InteractWithDesktop, GeneralConfig.StartOnCPU0, GeneralConfig.StopDelay,
                      IpAddress, GetAllPorts(), Game.TextConsole.ManagedInput, Game.TextConsole.ManagedOutput, Game.TextConsole.StopCommands, Game.TextConsole.WaitForExit, Nothing, Nothing)
        End Sub

        ''' <summary>
        ''' Removes the service from the service manager, and with deleteFiles its root directory on
        ''' its server.
        ''' </summary>
        Public Overloads Function Uninstall(ByVal deleteFiles As Boolean, ByVal deleteServiceDirectory As Boolean, Optional ByVal throwOnError As Boolean = False) As Boolean
            Try
                Dim result As Boolean = Uninstall()
                Dim server As SolneZa.SDK.Objects.Server = SolneZa.SDK.Objects.Server.GetServerFromCache(ServerId)
                If deleteFiles AndAlso Not String.IsNullOrEmpty(RootDirectory) AndAlso server.FileSystemService.DirectoryExists(RootDirectory) Then
                    server.FileSystemService.DeleteDirectory(RootDirectory)
                End If
                Dim servicePath As String = String.Format("{0}Services\{1}", server.FileSystemDirectorySeparator, ServiceId)
                If deleteServiceDirectory AndAlso server.FileSystemService.DirectoryExists(servicePath) Then
                    server.FileSystemService.DeleteDirectory(servicePath)
                End If
                Return result
            Catch ex As Exception
                If throwOnError Then Throw
                LogManager.WriteError(ex)
                Return False
            End Try
        End Function

        Public Sub Suspend()
            Suspend(False, False)
        End Sub

        ''' <summary>
        ''' Stops the service and disables its startup.
        ''' </summary>
        ''' <param name="updateBillingStatus">If the billing status of the service should be set to suspended</param>
        Public Sub Suspend(ByVal updateBillingStatus As Boolean, ByVal fromPackageSuspend As Boolean)
            [Stop]()
            If fromPackageSuspend Then CustomFields("SuspendedFromPackageSuspend") = True
            If updateBillingStatus Then BillingStatus = BillingStatus.Suspended
            Startup = ServiceStartup.Disabled
            Save()
        End Sub

        ''' <summary>
        ''' Enables the service's startup again. A service of an inactive package stays suspended
        ''' unless a web administrator unsuspends it.
        ''' </summary>
        ''' <param name="updateBillingStatus">If the billing status of the service should be set to active</param>
        Public Sub Unsuspend(ByVal updateBillingStatus As Boolean, ByVal fromPackageUnsuspend As Boolean)
            If UserPackageId > 0 Then
                Dim userPackage As New UserPackage
                userPackage.UserPackageId = UserPackageId
                If userPackage.Find() AndAlso userPackage.Status <> PackageStatus.Active Then
                    If Not Utility.IsWebEnvironment() OrElse Session.GetCurrentUser().UserType <> UserType.Admin Then
                        Throw New Exception("Package is suspended and cannot be unsuspended.")
                    End If
                End If
            End If
            If fromPackageUnsuspend Then CustomFields("SuspendedFromPackageSuspend") = False
            If updateBillingStatus Then BillingStatus = BillingStatus.Active
            Startup = ServiceStartup.Automatic
            Save()
        End Sub

#End Region

#Region "Shared Methods"

        ''' <summary>
        ''' The service named by the srvid query value, loaded once per page load.
        ''' </summary>
        Public Shared Shadows Function GetSelectedService() As Service
            Dim pageLoadVariables As Hashtable = Utility.PageLoadVariables
            Dim selected As Service = TryCast(pageLoadVariables("SelectedService"), Service)
            If selected Is Nothing Then
                Dim svrId As String = HttpContext.Current.Request.QueryString("srvid")
                If svrId Is Nothing OrElse Not IsNumeric(svrId) Then Return Nothing
                ' The SDK's GetSelectedService also sets the selected user.
                SolneZa.SDK.Objects.Service.GetSelectedService()
                selected = New Service(CInt(svrId))
                pageLoadVariables("SelectedService") = selected
            End If
            Return selected
        End Function

        Public Shared Shadows Function GetServices() As ObjectList
            Return ToGameServices(SolneZa.SDK.Objects.Service.GetServices())
        End Function

        ''' <summary>
        ''' The user's services, with those of the user's sub users when recursive.
        ''' </summary>
        Public Shared Shadows Function GetServices(ByVal user As User, ByVal recursive As Boolean) As ObjectList
            Dim wl As New SolneZa.Interfaces.Database.WhereList()
            If recursive AndAlso user.UserType <> UserType.User Then
                If user.UserType = UserType.SubAdmin Then wl.Add("gsp_Users.OwnerId", user.UserId)
                wl.Add("gsp_Services.UserId", user.UserId)
                wl.Operator = SolneZa.Interfaces.Database.WhereOperator.Or
                If user.UserType = UserType.Admin Then wl = New SolneZa.Interfaces.Database.WhereList()
            Else
                wl.Add("gsp_Services.UserId", user.UserId)
            End If
            Return New Service().GetObjectList(wl)
        End Function

        ''' <summary>
        ''' The user's services (with sub users') hosted on one of the servers.
        ''' </summary>
        Public Shared Shadows Function GetServices(ByVal user As User, ByVal serverIds As Integer()) As ObjectList
            Return Filter(GetServices(user, True), Function(s) serverIds.Contains(s.ServerId))
        End Function

        Public Shared Shadows Function GetServicesByServerId(ByVal serverId As Integer) As ObjectList
            Return GetServicesByServerId(serverId, True)
        End Function

        ''' <summary>
        ''' Without the user filter every service of the server is returned.
        ''' </summary>
        Public Shared Shadows Function GetServicesByServerId(ByVal serverId As Integer, ByVal applyUserFilter As Boolean) As ObjectList
            If applyUserFilter Then Return ToGameServices(SolneZa.SDK.Objects.Service.GetServicesByServerId(serverId))
            Dim wl As New SolneZa.Interfaces.Database.WhereList()
            wl.Add("gsp_Servers.ServerId", serverId)
            Return New Service().GetObjectList(wl)
        End Function

        Public Shared Shadows Function GetServicesByServerId(ByVal serverId As Integer, ByVal includeGameServers As Boolean, ByVal includeVoiceServers As Boolean) As ObjectList
            Return Filter(GetServicesByServerId(serverId), Function(s) If(s.IsVoiceServer, includeVoiceServers, includeGameServers))
        End Function

        Public Shared Function GetServicesByUserPackageId(ByVal userPackageId As Integer) As ObjectList
            Return Filter(GetServices(), Function(s) s.UserPackageId = userPackageId)
        End Function

        Public Shared Function GetServicesByGameId(ByVal gameId As Integer) As ObjectList
            Return Filter(GetServices(), Function(s) s.GameId = gameId)
        End Function

        ''' <summary>
        ''' Services with the billing id that are in one of the packages.
        ''' </summary>
        Public Shared Function GetServicesByBillingId(ByVal packageIds As Integer(), ByVal billingId As String) As ObjectList
            Return Filter(GetServices(), Function(s) s.BillingId = billingId AndAlso packageIds.Contains(s.UserPackageId))
        End Function

        ''' <summary>
        ''' Services with the billing id that belong to no package.
        ''' </summary>
        Public Shared Function GetServicesByBillingId(ByVal billingId As String) As ObjectList
            Return Filter(GetServices(), Function(s) s.BillingId = billingId AndAlso s.UserPackageId = 0)
        End Function

        Public Shared Function GetGameServices(ByVal search As String) As ObjectList
            Return Filter(GetServices(), Function(s) Not s.IsVoiceServer AndAlso Matches(s, search))
        End Function

        Public Shared Function GetVoiceServices(ByVal search As String) As ObjectList
            Return Filter(GetServices(), Function(s) s.IsVoiceServer AndAlso Matches(s, search))
        End Function

        Public Shared Function GetGameServices(ByVal query As SolneZa.Interfaces.Database.CustomQueryInfo) As ObjectList
            Return Filter(New Service().GetObjectList(query), Function(s) Not s.IsVoiceServer)
        End Function

        Public Shared Function GetVoiceServices(ByVal query As SolneZa.Interfaces.Database.CustomQueryInfo) As ObjectList
            Return Filter(New Service().GetObjectList(query), Function(s) s.IsVoiceServer)
        End Function

        ''' <summary>
        ''' An empty search matches every service; else the text is looked for in the connection
        ''' info, owner, server and game names.
        ''' </summary>
        Private Shared Function Matches(ByVal s As Service, ByVal search As String) As Boolean
            If String.IsNullOrEmpty(search) Then Return True
            Dim text As String = search.Trim("%"c)
            Return {s.ConnectionInfo, s.UserName, s.ServerName, If(s.GameId > 0, s.Game.Name, Nothing)}.Any(Function(v) v IsNot Nothing AndAlso v.IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0)
        End Function

        Private Shared Function Filter(ByVal services As ObjectList, ByVal keep As Func(Of Service, Boolean)) As ObjectList
            Dim result As New ObjectList()
            For Each s As Service In services
                If keep(s) Then result.Add(s)
            Next
            Return result
        End Function

        ''' <summary>
        ''' The SDK's lists hold SDK services; each is reloaded as a game service.
        ''' </summary>
        Private Shared Function ToGameServices(ByVal services As ObjectList) As ObjectList
            Dim result As New ObjectList()
            For Each s As SolneZa.SDK.Objects.Service In services
                result.Add(If(TryCast(s, Service), New Service(s.ServiceId)))
            Next
            Return result
        End Function

#End Region

    End Class

End Namespace
