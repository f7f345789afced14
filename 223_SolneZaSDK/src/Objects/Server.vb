Imports System.Web
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Remote.WebServices
Imports SolneZa.SDK.Security

Namespace Objects

    Public Class Server
        Inherits ObjectBase
        Implements IDisposable

#Region "Constants"

        Public Const WindowsUserVirtualServerFormat As String = "TCAVirtualSvr{0}"
        Public Const LinuxUserVirtualServerFormat As String = "tcavirtualsvr{0}"

#End Region

#Region "Variables"

        ''' <summary>
        '''     Specifies the parent server for the current virtual server (Only Used if this object represents a virtual server.)
        ''' </summary>
        Private _parentServer As Server = Nothing

        ''' <summary>
        '''     Contains a Server Utilities Service object.
        ''' </summary>
        Private _serverUtilitiesService As SolneZa.SDK.Web.References.ServerUtilities.ServerUtilities

        ''' <summary>
        '''     Contains an Operating System Service object.
        ''' </summary>
        Private _operatingSystemService As SolneZa.SDK.Web.References.OperatingSystem.OperatingSystem

        ''' <summary>
        '''     Contains a File System Service object.
        ''' </summary>
        Private _fileSystemService As SolneZa.SDK.Web.References.FileSystem.FileSystem

        ''' <summary>
        '''     Contains a Remote Module Service object.
        ''' </summary>
        Private _remoteModuleService As SolneZa.SDK.Web.References.ModuleApiGateway.ModuleApiGateway

        ''' <summary>
        '''     Contains a Service Manager Service object.
        ''' </summary>
        Private _serviceManagerService As SolneZa.SDK.Web.References.ServiceManager.ServiceManager

        ''' <summary>
        '''     Contains a Firewall Service object.
        ''' </summary>
        Private _firewallService As SolneZa.SDK.Web.References.Firewall.Firewall

        ''' <summary>
        '''     Contains a list of IPs assigned to this server (If this is a real server.)
        ''' </summary>
        Private _serverIps As ObjectList

        ''' <summary>
        '''     Contains the datacenter name of the server.
        ''' </summary>
        ''' <remarks></remarks>
        Private _datacenterName As String = Nothing

        ''' <summary>
        '''     Determines if this object has been disposed or not.
        ''' </summary>
        Private _disposed As Boolean = False

#End Region

#Region "Constructors"

        ''' <summary>
        '''     Creates a new server record that can be saved to the database.
        ''' </summary>
        Public Sub New()
            MaxGeneratedId = 9999999
            TableName = "TCAServer"
            ' Split() with no separator splits on whitespace, giving the single key "ServerId".
            KeyColumns = "ServerId".Split()
            ' With RealServerId 0 a new object is a real server (IsVirtual False) until a parent
            ' is set.
            Me.SetValue("ServerId", - 1)
            Me.SetValue("OwnerId", 0)
            Me.SetValue("RealServerId", 0)

            SelectTables.Add("TCAServer")
            SelectTables.Add("TCADatacenter")

            ' Joins TCADatacenter on DatacenterId so the datacenter name comes back with the
            ' server row. PreSave removes that column before writing.
            SelectWhere.Add("TCAServer.DatacenterId", ColumnOperator.TableEqual, "TCADatacenter.DatacenterId")

            SelectColumns.Add("TCAServer.*")
            SelectColumns.Add("DatacenterName", SqlFunction.None, "DatacenterName")
            SelectColumns.Add("UseCustomDatacenterId", SqlFunction.None, "CustomFields")

            ' Store the server in the correct order.
            AdvancedSort.Add("IsMaster", OrderDirection.Descending)
            ' Master servers sort first, then by name.
            AdvancedSort.Add("Name")

            ' A server should always be considered new until it's been saved here. This ensures a server limit check doesn't work with (_serverInfo.RemoteServers - 1) amount of servers.
            Me.RowStatus = RowStatus.New

            ' Specify properties we do not want to be replaced during a copy.
            ExcludeReplaceProperties = "ServerId,MonitorVirtualDirectory,Name,MonitorLogin,MonitorPassword".Split(",")
        End Sub

        ''' <summary>
        '''     Finds and populates the Server object based on a unique ID.
        ''' </summary>
        ''' <param name="serverId">ID of the server we want to load.</param>
        Public Sub New(serverId As Integer)
            Me.New()
            Me.SetValue("ServerId", serverId)
            ValidateKeys()

            ' Find can also write new monitor credentials. An unknown id throws
            ' ObjectNotFoundException.
            If Not Find() Then Throw New ObjectNotFoundException(SDK.Resources.Objects.Server.Message_NotFoundFormat(Me.ServerId))
        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        '''     Specifies the unique ID of this server.
        ''' </summary>
        Public Property ServerId() As Integer
            Get
                Return GetIntegerValue("ServerId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException([GetType]().ToString() & ".ServerId")
                SetValue("ServerId", value)
            End Set
        End Property

        ''' <summary>
        '''     Specifies the unique ID of this servers private network. (Only applicable for real servers.)
        ''' </summary>
        Public Property PrivateNetworkId() As Integer
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.PrivateNetworkId
                End If
                Return GetIntegerValue("PrivateNetworkId", 0)
            End Get
            Set(value As Integer)
                ' Only negative ids are rejected; 0 is the default.
                If value < 0 Then Throw New ArgumentOutOfRangeException("PrivateNetworkId")
                SetValue("PrivateNetworkId", value)
            End Set
        End Property

        ''' <summary>
        '''     Specifies the ip of this servers private network. (Only applicable for real servers.)
        ''' </summary>
        Public Property PrivateNetworkIp() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.PrivateNetworkIp
                End If
                Return GetStringValue("PrivateNetworkIp")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty

                SetValue("PrivateNetworkIp", value)
            End Set
        End Property

        ''' <summary>
        '''     Specifies if the old virtual server user should be disabled or deleted when changing the virtual server's service.
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DisableVirtualServerUser() As Boolean
            Get
                ' A missing entry means True, so the old user is disabled unless this was
                ' explicitly set to False.
                If CustomFields("DisableVirtualServerUser") Is Nothing Then Return True

                Return CBool(CustomFields("DisableVirtualServerUser"))
            End Get
            Set(value As Boolean)
                CustomFields("DisableVirtualServerUser") = value
            End Set
        End Property

        Public Property UseCustomDatacenterId() As Boolean
            Get
                ' CBool(Nothing) is False, so a missing entry means the parent's datacenter is
                ' used.
                Return CBool(CustomFields("UseCustomDatacenterId"))
            End Get
            Set(value As Boolean)
                CustomFields("UseCustomDatacenterId") = value
            End Set
        End Property

        ''' <summary>
        '''     Returns the ID of the datacenter that contains the server.
        ''' </summary>
        Public Property DatacenterId() As Integer
            Get
                ' If we are a virtual server, the property must come from the parent since it
                ' is the only one who may modify the field value.
                If IsVirtual() Then
                    GetParentServer()
                    ' A virtual server with UseCustomDatacenterId reads its own column. Otherwise
                    ' the parent's value is used, and this row only mirrors it through the
                    ' parent's PostSave.
                    If UseCustomDatacenterId Then
                        Return GetIntegerValue("DatacenterId")
                    Else
                        If _parentServer Is Nothing Then
                            Throw New Exception(String.Format("The DatacenterId calculation on ServerId {0} is invalid. Real ServerId {1} was not found in the database. Did you delete the real server without first deleting the virtual servers of the deleted real server?", ServerId, RealServerId))
                        Else
                            Return _parentServer.DatacenterId
                        End If
                    End If
                Else
                    Return GetIntegerValue("DatacenterId")
                End If
            End Get
            Set(value As Integer)
                ' Rejects 0 and negatives.
                If value < 1 Then Throw New ArgumentOutOfRangeException("DatacenterId")
                SetValue("DatacenterId", value)
            End Set
        End Property

        ''' <summary>
        ''' False when the row has no CustomFields column, for example after PreSave has removed it.
        ''' </summary>
        Public ReadOnly Property LoadVirtualDirectoriesFromMaster() As Boolean
            Get
                If ObjectData.Columns.Contains("CustomFields") = True Then
                    Dim fields As New XmlField(GetStringValue("CustomFields"))
                    Return fields.GetValue("LoadVirtualDirectoriesFromMaster", False)
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        '''     Represents what user ID owns this server.
        ''' </summary>
        Public Property OwnerId() As Integer
            Get
                Return GetIntegerValue("OwnerId")
            End Get
            Set(value As Integer)
                SetValue("OwnerId", value)
            End Set
        End Property

        ''' <summary>
        '''     Represents the user name of the owner of this server.
        ''' </summary>
        Public ReadOnly Property OwnerIdFriendlyName() As String
            Get
                Return User.GetUserName(OwnerId)
            End Get
        End Property

        ''' <summary>
        '''     Determines if this is the master server.
        ''' </summary>
        Public Property IsMaster() As Boolean
            Get
                ' A row with ServerId 1 is always reported as master, even when its IsMaster
                ' column is 0, and the setter cannot change that. Or evaluates both sides.
                Return GetIntegerValue("IsMaster").Equals(1) Or ServerId = 1
            End Get
            Set(value As Boolean)
                SetValue("IsMaster", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        '''     Specifies this server's OS type.
        ''' </summary>
        Public Property OperatingSystem() As OperatingSystem
            Get
                ' A missing column defaults to 1. Enum.Parse accepts a numeric string that matches
                ' no defined member, so an unknown stored number comes back as an undefined
                ' OperatingSystem value instead of failing here. Deleting a virtual server whose
                ' parent has such a value throws NotImplementedException.
                Return [Enum].Parse(GetType(OperatingSystem), GetIntegerValue("OperatingSystem", 1).ToString())
            End Get
            Set(value As OperatingSystem)
                Dim intValue As Integer = value
                SetValue("OperatingSystem", intValue)
            End Set
        End Property

        ''' <summary>
        '''     Specifies the primary IP address of this server.
        ''' </summary>
        Public Property PrimaryIp() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.PrimaryIp
                End If
                Return GetStringValue("IP")
            End Get
            Set(value As String)
                ' On a virtual server the assignment is silently ignored. The same guard appears
                ' on the other parent-owned settings below.
                If IsVirtual Then Exit Property
                If Not Network.ValidateAndReformatIp(value) Then Throw New ArgumentOutOfRangeException("PrimaryIp")

                SetValue("IP", value)
            End Set
        End Property

        ''' <summary>
        '''     Specifies the TCSP secure port that this server should use.
        ''' </summary>
        Public Property SecurePort() As Integer
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.SecurePort
                End If
                ' Defaults when the column is missing: 8888 here, and 8880 for StandardPort.
                Return GetIntegerValue("SecurePort", 8888)
            End Get
            Set(value As Integer)
                If IsVirtual Then Exit Property
                If IsNothing(value) Then Throw New ArgumentNullException(Me.GetType().ToString() & ".SecurePort")
                SetValue("SecurePort", value)
            End Set
        End Property

        ''' <summary>
        '''     Specifies if file transfers happen through a second machine.
        ''' </summary>
        Public Property AllowDirectFileTransfer() As Boolean
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.AllowDirectFileTransfer
                End If
                Return GetIntegerValue("AllowDirectFileTransfer") = 1
            End Get
            Set(value As Boolean)
                ' Unlike PrimaryIp there is no IsVirtual guard. The value is written even for a
                ' virtual server, but its getter reads the parent instead. The same holds for the
                ' other direct-transfer, private-network and MySql setters.
                SetValue("AllowDirectFileTransfer", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        '''     Specifies if this server support direct file transfers.
        ''' </summary>
        Public Property SupportsDirectFileTransfer() As Boolean
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.SupportsDirectFileTransfer
                End If
                ' Direct transfers count as supported only when a hostname is also set.
                Return (GetIntegerValue("SupportsDirectFileTransfer") = 1 And (Not String.IsNullOrEmpty(DirectFileTransferHostname)))
            End Get
            Set(value As Boolean)
                SetValue("SupportsDirectFileTransfer", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        '''     Specifies the direct file transfer hostname that will be used if direct file transfers are required.
        ''' </summary>
        Public Property DirectFileTransferHostname() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.DirectFileTransferHostname
                End If
                Return GetStringValue("DirectFileTransferHostname")
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) Then value = String.Empty

                SetValue("DirectFileTransferHostname", value)
            End Set
        End Property

        ''' <summary>
        '''     Specifies the TCSP standard port that this server should use.
        ''' </summary>
        Public Property StandardPort() As Integer
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.StandardPort
                End If
                Return GetIntegerValue("StandardPort", 8880)
            End Get
            Set(value As Integer)
                If IsVirtual Then Exit Property
                If IsNothing(value) Then Throw New ArgumentNullException(Me.GetType().ToString() & ".StandardPort")
                SetValue("StandardPort", value)
            End Set
        End Property

        ''' <summary>
        '''     If true, the server will accept communications on any IP address that is available.
        ''' </summary>
        Public Property BindAllIps() As Boolean
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.BindAllIps
                End If
                Return GetIntegerValue("BindAllIPs").Equals(1)
            End Get
            Set(value As Boolean)
                If IsVirtual Then Exit Property
                SetValue("BindAllIPs", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        '''     Specifies the IP address to use when using a firewall.
        ''' </summary>
        Public Property FirewallIp() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.FirewallIp
                End If
                Return GetStringValue("FirewallIP")
            End Get
            Set(value As String)
                If IsVirtual Then Exit Property
                If value Is Nothing Then value = String.Empty
                ' An empty string is allowed and clears the value. A non-empty one must pass
                ' ValidateAndReformatIp.
                If Not String.IsNullOrEmpty(value) AndAlso Not Network.ValidateAndReformatIp(value) Then _
                    Throw New ArgumentOutOfRangeException("FirewallIp")

                SetValue("FirewallIP", value)
            End Set
        End Property

        ''' <summary>
        '''     Specifies the name of this server, or if it represents a virtual server, what the name is of that server.
        ''' </summary>
        Public Property Name() As String
            Get
                Return GetStringValue("Name")
            End Get
            Set(value As String)
                ' An empty name falls back to the primary IP, which for a virtual server is the
                ' parent's IP. It throws only when both are empty.
                If String.IsNullOrEmpty(value) Then value = PrimaryIp
                If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException(Me.GetType().ToString() & ".Name")
                SetValue("Name", value)
            End Set
        End Property

        ''' <summary>
        '''     Determines if the server is enabled or not.
        ''' </summary>
        Public Property Enabled() As Boolean
            Get
                Return GetIntegerValue("Enabled").Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("Enabled", IIf(value, 1, 0))
            End Set
        End Property

        Public Property DisableUpdates() As Boolean
            Get
                Return GetIntegerValue("DisableUpdates", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("DisableUpdates", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        '''     Returns the monitor virtual directory for this server.
        ''' </summary>
        Public Property MonitorVirtualDirectory() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.MonitorVirtualDirectory
                End If

                Dim mvd As String = GetStringValue("MonitorVirtualDirectory")
                ' "/" alone is kept. Otherwise every trailing slash is removed, so "/monitor//"
                ' becomes "/monitor" and "//" becomes "".
                If mvd.Equals("/") Then
                    Return mvd
                Else
                    Return mvd.TrimEnd("/")
                End If
            End Get
            Set(value As String)
                If IsVirtual Then Exit Property

                If Not value.Equals("/") Then
                    value = value.TrimEnd("/")
                End If

                SetValue("MonitorVirtualDirectory", value)
            End Set
        End Property

        ''' <summary>
        '''     Returns the public virtual directory for this server.
        ''' </summary>
        Public Property PublicVirtualDirectory() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.PublicVirtualDirectory
                End If
                Return GetStringValue("PublicVirtualDirectory")
            End Get
            Set(value As String)
                If IsVirtual Then Exit Property

                SetValue("PublicVirtualDirectory", value)
            End Set
        End Property

        ''' <summary>
        '''     Returns the Basic Auth Boolean for the Control Panel link detection.
        ''' </summary>
        Public Property ControlPanelEnableBasicAuth() As Boolean
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.ControlPanelEnableBasicAuth
                End If
                Return GetIntegerValue("ControlPanelEnableBasicAuth", 0) <> 0
            End Get
            Set(value As Boolean)
                If IsVirtual Then Exit Property

                SetValue("ControlPanelEnableBasicAuth", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        '''     Returns the Realm for the Control Panel link detection.
        ''' </summary>
        Public Property ControlPanelRealm() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.ControlPanelRealm
                End If

                Dim realm As String = GetStringValue("ControlPanelRealm")

                ' An empty stored realm falls back to a fixed default. The log-out URL and the
                ' phpMyAdmin link do the same.
                If String.IsNullOrEmpty(realm) Then realm = "SolneZa 2000"

                Return realm
            End Get
            Set(value As String)
                If IsVirtual Then Exit Property

                If value Is Nothing Then value = String.Empty

                SetValue("ControlPanelRealm", value)
            End Set
        End Property

        ''' <summary>
        '''     Returns the log out URL for the Control Panel link detection.
        ''' </summary>
        Public Property ControlPanelLogOutUrl() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.ControlPanelLogOutUrl
                End If

                Dim logOutUrl As String = GetStringValue("ControlPanelLogOutUrl")

                If String.IsNullOrEmpty(logOutUrl) Then logOutUrl = "?action=logout"

                Return logOutUrl
            End Get
            Set(value As String)
                If IsVirtual Then Exit Property

                ' Empty input stores the default log-out URL rather than an empty string.
                If String.IsNullOrEmpty(value) Then value = "?action=logout"

                SetValue("ControlPanelLogOutUrl", value)
            End Set
        End Property

        ''' <summary>
        '''     Determines if SolneZa2000 should manage the windows firewall.
        ''' </summary>
        Public Property WindowsFirewallEnabled() As Boolean
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.WindowsFirewallEnabled
                End If

                Return GetIntegerValue("WindowsFirewallEnabled", 0).Equals(1)
            End Get
            Set(value As Boolean)
                If IsVirtual Then Exit Property
                SetValue("WindowsFirewallEnabled", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        '''     Determines if SolneZa2000 can manage uPnP Port Forwarding (including Windows Firewall).
        ''' </summary>
        Public Property uPnPPortForwardingEnabled() As Boolean
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.uPnPPortForwardingEnabled
                End If

                Return GetIntegerValue("uPnPPortForwardingEnabled", 0).Equals(1)
            End Get
            Set(value As Boolean)
                If IsVirtual Then Exit Property
                SetValue("uPnPPortForwardingEnabled", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        '''     Specifies the username used to login to the monitor server.
        ''' </summary>
        Public ReadOnly Property MonitorLogin() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.MonitorLogin
                End If
                Return GetStringValue("MonitorLogin")
            End Get
        End Property

        ''' <summary>
        '''     Specifies the password used to login to the monitor server.
        ''' </summary>
        Public ReadOnly Property MonitorPassword() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.MonitorPassword
                End If
                ' An empty stored password is returned as empty without decrypting.
                ' MySqlPluginPassword does the same.
                If String.IsNullOrEmpty(GetStringValue("MonitorPassword")) Then
                    Return String.Empty
                Else
                    Return Encryption.DecryptString128Bit(GetStringValue("MonitorPassword"))
                End If
            End Get
        End Property

        ''' <summary>
        '''     Specifies the version number of the monitor that is installed on the server.
        ''' </summary>
        Public ReadOnly Property MonitorVersion() As String
            Get
                ' A disabled server returns empty without a remote call. Otherwise this is a live
                ' call, and it throws for a virtual server whose parent is disabled.
                If Not Enabled Then Return String.Empty

                Return ServerUtilitiesService.GetMonitorVersion()
            End Get
        End Property

        ''' <summary>
        '''     Determines the File System Comparison type to use.
        ''' </summary>
        Public ReadOnly Property FileSystemComparison() As StringComparison
            Get
                ' Windows paths compare case-insensitively. Every other OS value uses ordinal,
                ' case-sensitive comparison.
                If OperatingSystem = OperatingSystem.Windows Then
                    Return StringComparison.OrdinalIgnoreCase
                Else
                    Return StringComparison.Ordinal
                End If
            End Get
        End Property

        ''' <summary>
        '''     Determines the directory separator to use, based on the OS type.
        ''' </summary>
        Public ReadOnly Property FileSystemDirectorySeparator() As String
            Get
                If OperatingSystem = OperatingSystem.Windows Then
                    Return "\"
                Else
                    Return "/"
                End If
            End Get
        End Property

        ''' <summary>
        '''     Returns the name of the datacenter that the server is associated with.
        ''' </summary>
        Public ReadOnly Property DatacenterName() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.DatacenterName
                Else
                    ' Read once and kept in the field. PostFind refreshes it on each Find.
                    If _datacenterName Is Nothing Then
                        _datacenterName = GetStringValue("DatacenterName")
                    End If
                    Return _datacenterName
                End If
            End Get
        End Property

        ''' <summary>
        '''     Determines if this ServerId represents a real server's ServerId.
        ''' </summary>
        Public ReadOnly Property IsVirtual() As Boolean
            Get
                ' Any non-zero RealServerId, including a negative one, makes this a virtual
                ' server.
                Return RealServerId <> 0
            End Get
        End Property

        ''' <summary>
        '''     Specifies the server ID of the server that this server will be on. If this server's RealServerId = 0; It is a real server.
        ''' </summary>
        Public Property RealServerId() As Integer
            Get
                Return GetIntegerValue("RealServerId")
            End Get
            Set(value As Integer)
                SetValue("RealServerId", value)
            End Set
        End Property

        Public ReadOnly Property RealServerName() As String
            Get
                'If we are a virtual server, the property must come from the parent.
                If IsVirtual() = True Then
                    ' Reads the parent through the cache rather than _parentServer.
                    Return Server.GetServerFromCache(RealServerId).Name
                Else
                    Return Name
                End If
            End Get
        End Property

        ''' <summary>
        '''     Specifies if the monitor will try to keep a service online of this server whenever it checks the status of it.
        ''' </summary>
        Public Property KeepAlive() As KeepAlive
            Get
                ' A missing entry means UseGlobal.
                If CustomFields("KeepAlive") Is Nothing Then Return KeepAlive.UseGlobal

                Return CType(CustomFields("KeepAlive"), KeepAlive)
            End Get
            Set(value As KeepAlive)
                Dim intValue As Integer = value
                CustomFields("KeepAlive") = intValue
            End Set
        End Property

        ''' <summary>
        '''     Returns the number of processors to use.
        ''' </summary>
        Public Property NumberOfProcessors() As Integer
            Get
                If IsVirtual Then
                    ' return one per if available
                    Dim allAvail As Integer = 0
                    Dim i As Long = 0
                    Dim x As Long = 1
                    ' For a virtual server the count is the number of set bits in Affinity, tested
                    ' from bit 0 upward while the bit value does not exceed Affinity. Example:
                    ' Affinity 13 (binary 1101) checks 1, 2, 4 and 8 and counts 3. Affinity 0, or
                    ' any negative value, never enters the loop and gives 0.
                    While x <= Affinity
                        If Flags.ContainsFlag(Affinity, x) Then allAvail += 1
                        x *= 2
                        i += 1
                    End While

                    Return allAvail
                Else
                    ' CType(Nothing, Integer) is 0, so a missing entry reports 0 processors.
                    ' MonitorAffinity likewise reads 0 when unset.
                    Return CType(CustomFields("NumberOfProcessors"), Integer)
                End If
            End Get
            Set(value As Integer)
                If IsVirtual Then Exit Property
                CustomFields("NumberOfProcessors") = value
            End Set
        End Property

        ''' <summary>
        '''     Specifies the max numa node that the server will use
        ''' </summary>
        Public Property MaxNumaNode() As Integer
            Get
                If Not CustomFields("MaxNumaNode") Is Nothing Then Return CType(CustomFields("MaxNumaNode"), Integer)
                ' -1 when unset. MonitorNumaNode and NumaNode use the same default.
                Return - 1
            End Get
            Set(value As Integer)
                CustomFields("MaxNumaNode") = value
            End Set
        End Property

        ''' <summary>
        '''     Specifies the Process Affinity for the Service monitor.
        ''' </summary>
        Public Property MonitorAffinity() As Long
            Get
                Return CType(CustomFields("MonitorAffinity"), Long)
            End Get
            Set(value As Long)
                CustomFields("MonitorAffinity") = value
            End Set
        End Property

        ''' <summary>
        '''     Specifies the Process NumaNode for the Service monitor.
        ''' </summary>
        Public Property MonitorNumaNode() As Integer
            Get
                If CustomFields("MonitorNumaNode") Is Nothing Then Return - 1
                Return CType(CustomFields("MonitorNumaNode"), Integer)
            End Get
            Set(value As Integer)
                CustomFields("MonitorNumaNode") = value
            End Set
        End Property

        ''' <summary>
        '''     Specifies the Process Priority for the Service monitor.
        ''' </summary>
        Public Property MonitorPriority() As ProcessPriorityClass
            Get
                If CustomFields("MonitorPriority") Is Nothing Then Return ProcessPriorityClass.Normal
                Return CType(CustomFields("MonitorPriority"), ProcessPriorityClass)
            End Get
            Set(value As ProcessPriorityClass)
                Dim intVal As Integer = value
                CustomFields("MonitorPriority") = intVal
            End Set
        End Property

        Public Property Affinity() As Long
            Get
                Return GetLongValue("Affinity")
            End Get
            Set(value As Long)
                SetValue("Affinity", value)
            End Set
        End Property

        Public Property NumaNode() As Integer
            Get
                Return GetIntegerValue("NumaNode", - 1)
            End Get
            Set(value As Integer)
                SetValue("NumaNode", value)
            End Set
        End Property

        Public Property Memory() As Long
            Get
                ' The column holds whole megabytes and this returns bytes. The Long literals keep
                ' the multiply in 64 bits, so 4096 MB gives 4294967296 bytes without overflowing
                ' Integer.
                Return GetIntegerValue("Memory") * 1024L * 1024L
            End Get
            Set(value As Long)
                If value > 0 Then
                    ' `/` divides as Double and CInt rounds to the nearest whole number, with ties
                    ' going to even. So 1572864 bytes (1.5 MB) stores 2, and 524288 bytes (0.5 MB)
                    ' stores 0. Zero or negative input stores 0.
                    SetValue("Memory", CInt(value / 1024 / 1024))
                Else
                    SetValue("Memory", 0)
                End If
            End Set
        End Property

        Public ReadOnly Property MemoryMB() As Integer
            Get
                Return GetIntegerValue("Memory")
            End Get
        End Property

        Public ReadOnly Property MemoryString() As String
            Get
                If Memory > 0 Then
                    Return Misc.FileSystem.GetFileSizeFromBytes(Memory)
                Else
                    Return String.Empty
                End If
            End Get
        End Property

        Public Property DiskSpace() As ULong
            Get
                ' Stored megabytes times 1048576 (1024 × 1024) as ULong, e.g. 10240 MB gives
                ' 10737418240 bytes.
                Return CULng(GetIntegerValue("DiskSpace", 0)) * 1048576UL
            End Get
            Set(value As ULong)
                If value > 0 Then
                    ' Math.Round with no mode rounds ties to even, so 2.5 MB stores 2 and 3.5 MB
                    ' stores 4. Half a megabyte or less stores 0.
                    SetValue("DiskSpace", Math.Round(value / 1024 / 1024, 0))
                Else
                    SetValue("DiskSpace", 0)
                End If
            End Set
        End Property

        Public ReadOnly Property DiskSpaceMB() As Integer
            Get
                Return GetIntegerValue("DiskSpace", 0)
            End Get
        End Property

        Public ReadOnly Property DiskSpaceString() As String
            Get
                If DiskSpace > 0 Then
                    Return Misc.FileSystem.GetFileSizeFromBytes(DiskSpace)
                Else
                    Return String.Empty
                End If
            End Get
        End Property

        Public Property DiskDrive() As String
            Get
                Return GetStringValue("DiskDrive")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("DiskDrive", value)
            End Set
        End Property

        Public Property VirtualServerMonitoringOptions() As VirtualServerMonitoringOptions
            Get
                Dim text As String = CStr(CustomFields("VirtualServerMonitoringOptions"))

                Dim result As New VirtualServerMonitoringOptions
                If Not String.IsNullOrEmpty(text) Then
                    result = CType(ObjectXml.XmlToObject(text, GetType(VirtualServerMonitoringOptions)),
                                   VirtualServerMonitoringOptions)
                End If
                ' A fresh object, or stored XML without the user template id, gets the full
                ' default set, overwriting anything else that was parsed. A new object is returned
                ' on each read, so changes must be assigned back to be stored.
                If result.MemoryLimitMaxDetectionsUserTemplateId Is Nothing Then
                    result.CheckInterval = 60000
                    result.MemoryLimitActions = VirtualServerMemoryActions.EmailUser
                    result.MemoryLimitMaxDetections = 3
                    result.MemoryLimitMaxDetectionsActions =
                        VirtualServerMemoryActions.StopServicesUntilMemoryIsWithingLimits Or
                        VirtualServerMemoryActions.EmailUser
                    result.MemoryLimitMailAdminTemplateId = String.Empty
                    result.MemoryLimitMailUserTemplateId = String.Empty
                    result.MemoryLimitMaxDetectionsAdminTemplateId = String.Empty
                    result.MemoryLimitMaxDetectionsUserTemplateId = String.Empty
                End If
                Return result
            End Get
            Set(value As VirtualServerMonitoringOptions)
                CustomFields("VirtualServerMonitoringOptions") = ObjectXml.ObjectToXml(value)
            End Set
        End Property

        Public Property CustomField1() As String
            Get
                ' A missing entry reads as empty. The setter stores the value as given, including
                ' Nothing. CustomField2 to CustomField15 follow the same rule.
                Dim tmp As String = CType(CustomFields("CustomField1"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField1") = value
            End Set
        End Property

        Public Property CustomField2() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField2"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField2") = value
            End Set
        End Property

        Public Property CustomField3() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField3"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField3") = value
            End Set
        End Property

        Public Property CustomField4() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField4"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField4") = value
            End Set
        End Property

        Public Property CustomField5() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField5"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField5") = value
            End Set
        End Property

        Public Property CustomField6() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField6"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField6") = value
            End Set
        End Property

        Public Property CustomField7() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField7"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField7") = value
            End Set
        End Property

        Public Property CustomField8() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField8"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField8") = value
            End Set
        End Property

        Public Property CustomField9() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField9"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField9") = value
            End Set
        End Property

        Public Property CustomField10() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField10"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField10") = value
            End Set
        End Property

        Public Property CustomField11() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField11"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField11") = value
            End Set
        End Property

        Public Property CustomField12() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField12"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField12") = value
            End Set
        End Property

        Public Property CustomField13() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField13"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField13") = value
            End Set
        End Property

        Public Property CustomField14() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField14"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField14") = value
            End Set
        End Property

        Public Property CustomField15() As String
            Get
                Dim tmp As String = CType(CustomFields("CustomField15"), String)

                If tmp Is Nothing Then
                    Return String.Empty
                Else
                    Return tmp
                End If
            End Get
            Set(value As String)
                'save it as string
                CustomFields("CustomField15") = value
            End Set
        End Property

        Public Property BillingId() As String
            Get
                Return GetStringValue("BillingId")
            End Get
            Set(value As String)
                SetValue("BillingId", value)
            End Set
        End Property

        Public Property BillingStatus() As BillingStatus
            Get
                Return CType(GetIntegerValue("BillingStatus", Objects.BillingStatus.Active), BillingStatus)
            End Get
            Set(value As BillingStatus)
                Dim intVal As Integer = value
                SetValue("BillingStatus", intVal)
            End Set
        End Property

        ''' <summary>
        ''' Rounded to two decimals, e.g. 123.456 becomes 123.46.
        ''' </summary>
        Public ReadOnly Property PeakMemoryMB() As Double
            Get
                Return Math.Round(GetDoubleValue("PeakMemoryUsage"), 2)
            End Get
        End Property

        Public ReadOnly Property PeakCPU() As Double
            Get
                Return Math.Round(GetDoubleValue("PeakCpuUsage"), 2)
            End Get
        End Property

        Public Property DCSyncUrl() As String
            Get
                If CustomFields("DCSyncUrl") Is Nothing Then
                    Return String.Empty
                Else
                    Return CustomFields("DCSyncUrl")
                End If
            End Get
            Set(value As String)
                CustomFields("DCSyncUrl") = value
            End Set
        End Property

        Public Property DCDownloadServer() As String
            Get
                If CustomFields("DCDownloadServer") Is Nothing Then
                    Return String.Empty
                Else
                    Return CustomFields("DCDownloadServer")
                End If
            End Get
            Set(value As String)
                CustomFields("DCDownloadServer") = value
            End Set
        End Property

        Public Property DCDownloadUser() As String
            Get
                If CustomFields("DCDownloadUser") Is Nothing Then
                    Return String.Empty
                Else
                    Return CustomFields("DCDownloadUser")
                End If
            End Get
            Set(value As String)
                CustomFields("DCDownloadUser") = value
            End Set
        End Property

        Public Property DCDownloadPassword() As String
            Get
                If CustomFields("DCDownloadPassword") Is Nothing Then
                    Return String.Empty
                Else
                    ' Stored encrypted, so the getter decrypts and the setter encrypts.
                    Return Encryption.DecryptString128Bit(CustomFields("DCDownloadPassword"))
                End If
            End Get
            Set(value As String)
                CustomFields("DCDownloadPassword") = Encryption.EncryptString128Bit(value)
            End Set
        End Property

        Public Property MySqlPluginUseDatacenter() As Boolean
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.MySqlPluginUseDatacenter

                End If
                Return GetIntegerValue("MySqlPluginUseDatacenter") = 1
            End Get
            Set(value As Boolean)
                SetValue("MySqlPluginUseDatacenter", IIf(value, 1, 0))
            End Set
        End Property

        Public Property MySqlPluginIp() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.MySqlPluginIp
                Else
                    Return GetStringValue("MySqlPluginIp")
                End If
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("MySqlPluginIp", value)
            End Set
        End Property

        Public Property MySqlPluginRoot() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.MySqlPluginRoot
                Else
                    Return GetStringValue("MySqlPluginRoot")
                End If
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("MySqlPluginRoot", value)
            End Set
        End Property

        Public Property MySqlPluginPassword() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.MySqlPluginPassword
                Else
                    Dim temp As String = GetStringValue("MySqlPluginPassword")
                    If Not String.IsNullOrEmpty(temp) Then
                        temp = Encryption.DecryptString128Bit(temp)
                    End If
                    Return temp
                End If
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("MySqlPluginPassword", Encryption.EncryptString128Bit(value))
            End Set
        End Property

        Public Property MySqlPluginPhpMyAdmin() As String
            Get
                If IsVirtual Then
                    GetParentServer()
                    Return _parentServer.MySqlPluginPhpMyAdmin
                Else
                    Dim temp As String = GetStringValue("MySqlPluginPhpMyAdmin")

                    If String.IsNullOrEmpty(temp) Then
                        Return "http://www.phpmyadmin.net/"
                    Else
                        Return temp
                    End If
                End If
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("MySqlPluginPhpMyAdmin", value)
            End Set
        End Property

#End Region

        ''' <summary>
        '''     Loads the parent server of this virtual server if it has not been loaded yet.
        ''' </summary>
        Private Sub GetParentServer()
            ' Called only after an IsVirtual check in this class. The parent is loaded once per
            ' instance and kept, and it may be the shared cached object. Later changes to the
            ' parent row are not seen through this instance.
            If _parentServer Is Nothing Then
                _parentServer = GetServerFromCache(RealServerId)
            End If
        End Sub

#Region "Web Services"

        ''' <summary>
        '''     Returns a ServerUtilitiesService object that can be used to communicate with the Service.
        ''' </summary>
        Public ReadOnly Property ServerUtilitiesService() As SolneZa.SDK.Web.References.ServerUtilities.ServerUtilities
            Get
                ' Only this, FileSystemService and ServiceManagerService refuse to hand out a
                ' client while a virtual server's parent is disabled. The check runs on every
                ' access, not only the first.
                CheckIfParentIsDisabled()

                ' Each client is created and configured once per instance and then reused until
                ' DisposeObjects clears it. A client configured before a later property change
                ' keeps its earlier configuration.
                If _serverUtilitiesService Is Nothing Then
                    _serverUtilitiesService = New SolneZa.SDK.Remote.WebServices.ServerUtilities()
                    WebServiceManager.Configure(Me, _serverUtilitiesService)
                End If

                Return _serverUtilitiesService
            End Get
        End Property

        ''' <summary>
        '''     Returns a OperatingSystemService object that can be used to communicate with the Service.
        ''' </summary>
        Public ReadOnly Property OperatingSystemService() As SolneZa.SDK.Web.References.OperatingSystem.OperatingSystem
            Get
                ' Unlike ServerUtilitiesService there is no parent-enabled check. Delete calls
                ' this on the real parent.
                If _operatingSystemService Is Nothing Then
                    _operatingSystemService = New SolneZa.SDK.Remote.WebServices.OperatingSystem()
                    WebServiceManager.Configure(Me, _operatingSystemService)
                End If

                Return _operatingSystemService
            End Get
        End Property

        ''' <summary>
        '''     Returns a FileSystemService object that can be used to communicate with the Service.
        ''' </summary>
        Public ReadOnly Property FileSystemService() As SolneZa.SDK.Web.References.FileSystem.FileSystem
            Get
                CheckIfParentIsDisabled()

                If _fileSystemService Is Nothing Then
                    _fileSystemService = New SolneZa.SDK.Remote.WebServices.FileSystem()
                    WebServiceManager.Configure(Me, _fileSystemService)
                End If

                Return _fileSystemService
            End Get
        End Property

        ''' <summary>
        '''     Returns a FirewallService object that can be used to communicate with the Service.
        ''' </summary>
        Public ReadOnly Property FirewallService() As SolneZa.SDK.Web.References.Firewall.Firewall
            Get
                If _firewallService Is Nothing Then
                    _firewallService = New SolneZa.SDK.Remote.WebServices.Firewall()
                    WebServiceManager.Configure(Me, _firewallService)
                End If

                Return _firewallService
            End Get
        End Property


        Public ReadOnly Property ModuleApiGateway() As SolneZa.SDK.Web.References.ModuleApiGateway.ModuleApiGateway
            Get
                If _remoteModuleService Is Nothing Then
                    _remoteModuleService = New SolneZa.SDK.Remote.WebServices.ModuleApiGateway()
                    WebServiceManager.Configure(Me, _remoteModuleService)
                End If

                Return _remoteModuleService
            End Get
        End Property

        ''' <summary>
        '''     Returns a ServiceManagerService object that can be used to communciate with the Service.
        ''' </summary>
        Public ReadOnly Property ServiceManagerService() As SolneZa.SDK.Web.References.ServiceManager.ServiceManager
            Get
                CheckIfParentIsDisabled()

                If _serviceManagerService Is Nothing Then
                    _serviceManagerService = New SolneZa.SDK.Remote.WebServices.ServiceManager()
                    WebServiceManager.Configure(Me, _serviceManagerService)
                End If

                Return _serviceManagerService
            End Get
        End Property

        ''' <summary>
        '''     Returns an ObjectList of all Server IP's
        ''' </summary>
        Public Overridable ReadOnly Property ServerIps() As ObjectList
            Get
                ' Loaded once per instance, so IPs added later are not seen until a new Server
                ' object is created.
                If _serverIps Is Nothing Then _serverIps = ServerIp.GetIps(ServerId)

                Return _serverIps
            End Get
        End Property

#End Region

#Region "Methods"


        ''' <summary>
        '''     Throws an exception if the parent server is ever disabled.
        ''' </summary>
        Protected Sub CheckIfParentIsDisabled()
            If IsVirtual Then
                GetParentServer()
                If Not _parentServer.Enabled Then _
                    Throw New Exception(
                        [String].Format("The parent server for this virtual server ({0}) is disabled. Please enable the real server.",
                                        _parentServer.Name))
            End If
        End Sub

        ''' <summary>
        '''     Verifies that acceptable values were entered for a required key field.
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            If IsNothing(GetStringValue("ServerId")) Then Throw New ArgumentNullException("ServerId")
        End Sub

        ''' <summary>
        '''     Removes the custom property of the server that contains the datacenter name.
        ''' </summary>
        ''' <remarks>
        '''     A custom property 'DatacenterName' created manually on an existing TCAServer table will
        '''     automatically generate a custom property on the new or modified servers that will get
        '''     saved to the database. Once saved, the value of the custom property is stored in the
        '''     CustomFields column of the TCAServer table. This property just prevents the custom property
        '''     from being saved at all.
        ''' </remarks>
        Protected Overrides Sub PostFind()
            ' Kept in a field because PreSave drops the DatacenterName column from the row.
            ' DatacenterName reads this copy afterwards.
            _datacenterName = GetStringValue("DatacenterName")
        End Sub

        Protected Overrides Function PreSave() As Boolean
            ' The DatacenterName and CustomFields columns are removed from the row before writing,
            ' and only when DatacenterName is present. The name is captured first, because
            ' GetStringValue cannot read it after the removal.
            If ObjectData.Columns.Contains("DatacenterName") = True Then
                If String.IsNullOrEmpty(_datacenterName) = True Then
                    _datacenterName = GetStringValue("DatacenterName")
                End If
                ObjectData.Columns.Remove("DatacenterName")
                ObjectData.Columns.Remove("CustomFields")
            End If

            ' Only a new real server is checked against the licence. The loop counts the enabled
            ' real servers already stored, which excludes this unsaved row. The save is refused
            ' once that count is above RemoteServers. Example: with RemoteServers 3, three stored
            ' enabled real servers let this one through, but four refuse it.
            If RowStatus = RowStatus.NewModified And Not IsVirtual Then
                Dim serversCount As Integer
                For Each sv As Server In GetServers()
                    If Not sv.IsVirtual And sv.Enabled Then _
                        serversCount += 1
                Next

                ' Check that the next server does not exceed limit.
                Dim li = GetServerFromCache(MonitorConfiguration.MasterServerId).ServerUtilitiesService.GetLicenseInfo()
                ' The licence is read through the master server's remote service, so a new real
                ' server can only be saved while that call succeeds. A community licence refuses
                ' every new real server, whatever the count.
                If li.IsCommunity Then
                    Throw New Exception("Your phoenix license does not support remote servers.")
                ElseIf serversCount > li.RemoteServers Then
                    Throw New Exception("This action would exceed the Phoenix Remote Servers license limit.")
                End If
            End If


            ' Every new row, real or virtual, gets a fresh monitor login and random password, with
            ' the password stored encrypted. Any values copied in from another server are
            ' overwritten here.
            If RowStatus = RowStatus.NewModified Then
                ' Generate random service password on every new service created
                SetValue("MonitorLogin", "TCAService" & Misc.Random.RandomString(5))
                SetValue("MonitorPassword", Encryption.EncryptString128Bit(Misc.Random.RandomString(25)))
            End If

            Return True
        End Function

        Protected Overrides Sub PostSave()
            If Not IsVirtual Then
                'Update all servers on the same datacenter for the DatacenterId
                For Each vs As Server In GetVirtualServers()
                    ' GetVirtualServers returns every virtual server. Only this server's children
                    ' are updated, and only those without UseCustomDatacenterId.
                    If vs.RealServerId = ServerId Then
                        If Not vs.UseCustomDatacenterId Then
                            vs.SaveSingleColumn("DatacenterId", DatacenterId)
                        End If
                    End If
                Next
            End If
            ' Cleared on every save, real or virtual.
            Cache.ClearCache("ServerModules")

            MyBase.PostSave()
        End Sub

        ''' <summary>
        ''' And binds tighter than AndAlso, so the enabled-virtual-server query runs only for an
        ''' enabled real server. Disabled virtual servers do not block the delete. Once the parent
        ''' row is gone, their DatacenterId getter can fail unless they use a custom datacenter.
        ''' </summary>
        Protected Overrides Function PreDelete() As Boolean
            'Ensure there are no virtual servers
            If Enabled And Not IsVirtual AndAlso GetEnabledVirtualServers(ServerId).Count > 0 Then _
                Throw New Exception(SDK.Resources.Objects.Server.Message_DeleteErrorVirtualServersExist)

            Return MyBase.PreDelete()
        End Function

        ''' <summary>
        '''     Deletes the object from the database, and marks the object as New. That way, any future calls to Save will perform
        '''     an insert rather than an update.
        ''' </summary>
        Public Overrides Function Delete() As Boolean
            'Remove windows user
            If IsVirtual Then
                ' Remote cleanup runs on the parent machine, and only while the parent is enabled.
                ' With a disabled parent, the row is deleted and the user, quota and file stay in
                ' place. Any remote failure throws before MyBase.Delete, so the row is kept.
                Dim rsv As Server = GetServerFromCache(RealServerId)
                If rsv.Enabled Then
                    Dim virtualUserName As String

                    Select Case rsv.OperatingSystem
                        Case SDK.Objects.OperatingSystem.Windows
                            ' Example: ServerId 42 gives TCAVirtualSvr42 on Windows and
                            ' tcavirtualsvr42 on Linux.
                            virtualUserName = String.Format(WindowsUserVirtualServerFormat, ServerId)

                        Case SDK.Objects.OperatingSystem.Linux
                            virtualUserName = String.Format(LinuxUserVirtualServerFormat, ServerId)

                        Case Else
                            ' Thrown before any remote call, so nothing is removed for an OS value
                            ' other than Windows or Linux.
                            Throw New NotImplementedException(rsv.OperatingSystem.ToString())
                    End Select

                    If Not String.IsNullOrEmpty(DiskDrive) Then
                        rsv.FileSystemService.DeleteQuota(virtualUserName, DiskDrive)
                    End If

                    If rsv.OperatingSystemService.UserExists(virtualUserName) Then _
                        rsv.OperatingSystemService.DeleteUser(virtualUserName)


                    ' The path is built in Unix form and checked whatever the parent's OS.
                    ' FileExists decides whether anything is deleted.
                    Dim filename As String = String.Format("/home/{0}/.proftpdpasswd", virtualUserName)
                    If rsv.FileSystemService.FileExists(filename) Then _
                        rsv.FileSystemService.DeleteFile(filename)
                End If
            End If

            Return MyBase.Delete()
        End Function

#End Region

#Region "Overriden Methods"

        ''' <summary>
        '''     Custom Finding IPs
        ''' </summary>
        Public Overrides Function Find() As Boolean
            ' Loading a row with an empty monitor password or login writes new random values
            ' straight to the database, so a plain Find can change stored data.
            If MyBase.Find() Then
                If String.IsNullOrEmpty(GetStringValue("MonitorPassword")) Then
                    SetValue("MonitorPassword", Encryption.EncryptString128Bit(Misc.Random.RandomString(25)))
                    SaveSingleColumn("MonitorPassword", GetStringValue("MonitorPassword"))
                End If
                If String.IsNullOrEmpty(GetStringValue("MonitorLogin")) Then
                    SetValue("MonitorLogin", "TCAService" & Misc.Random.RandomString(5))
                    SaveSingleColumn("MonitorLogin", GetStringValue("MonitorLogin"))
                End If

                Return True
            End If

            Return False
        End Function

#End Region

#Region "Static Functions"

        ''' <summary>
        '''     Gets a list of servers, optionally filtered by owner, real servers only and a name search
        ''' </summary>
        ''' <param name="userId">Owner to search against, 0 for all owners</param>
        ''' <param name="onlyRealServers">True to only return real servers</param>
        ''' <param name="search">Name search</param>
        ''' <returns></returns>
        Public Shared Function GetServers(userId As Integer, onlyRealServers As Boolean, search As String) As ObjectList
            Dim serverObject As New Server()

            Dim wheres As New WhereList
            If userId > 0 Then
                wheres.Add("OwnerId", userId)
            End If

            If onlyRealServers Then
                wheres.Add("RealServerId", 0)
            End If

            If Not String.IsNullOrEmpty(search) Then
                ' A search that already starts or ends with % is used as typed. Otherwise it is
                ' wrapped as %search% for a substring match, so "web" matches "my-web-01".
                If search.EndsWith("%") Or search.StartsWith("%") Then
                    wheres.Add("Name", ColumnOperator.Like, search)
                Else
                    wheres.Add("Name", ColumnOperator.Like, String.Format("%{0}%", search))
                End If
            End If

            Return serverObject.GetObjectList(wheres)
        End Function

        Public Shared Function GetServers(search As String) As ObjectList
            Return GetServers(False, search)
        End Function

        Public Shared Function GetServers(onlyRealServers As Boolean, search As String) As ObjectList
            Return GetServers(0, onlyRealServers, search)
        End Function

        ''' <summary>
        '''     Gets a list of enabled servers matching a name search
        ''' </summary>
        ''' <param name="userId">Owner to search against, 0 for all owners</param>
        ''' <param name="nameSearch">Name search</param>
        ''' <returns></returns>
        Public Shared Function GetEnabledServersByName(userId As Integer, nameSearch As String) As ObjectList
            If nameSearch Is Nothing Then nameSearch = String.Empty
            If nameSearch = "%" Then nameSearch = String.Empty
            ' Unlike GetServers, a plain term becomes a prefix match, so "web" becomes "web%". A
            ' lone "%" means no name filter, and a term that already contains % anywhere is used
            ' unchanged.
            If nameSearch <> String.Empty And nameSearch.IndexOf("%") = -1 Then nameSearch &= "%"

            Dim serverObject As New Server()
            Dim records As DataTable = Nothing
            Dim wheres As New WhereList
            wheres.Add("Enabled", 1)

            If userId > 0 Then
                wheres.Add("OwnerId", userId)
            End If

            If nameSearch <> String.Empty Then
                wheres.Add("Name", ColumnOperator.Like, nameSearch)
                records = serverObject.GetAllRecords(wheres)
            Else
                records = serverObject.GetAllRecords(wheres)
            End If

            Return serverObject.GetObjectList(records)
        End Function

        Public Shared Function GetEnabledServersByName(nameSearch As String) As ObjectList
            Return GetEnabledServersByName(0, nameSearch)
        End Function

        ''' <summary>
        '''     Get list of all servers
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function GetServers() As ObjectList
            Return GetServers(0, False, String.Empty)
        End Function

        ''' <summary>
        '''     Gets a list of servers with the given billing ID
        ''' </summary>
        ''' <param name="billingId">Billing ID to search against</param>
        ''' <returns></returns>
        Public Shared Function GetServersByBillingId(billingId As String) As ObjectList
            Dim wheres As New WhereList
            Dim serverObject As New Server()

            wheres.Add("BillingId", billingId)

            Return serverObject.GetObjectList(wheres)
        End Function

        ''' <summary>
        '''     Gets a Server object list only containing enabled virtual servers
        ''' </summary>
        ''' <returns>Containing enabled virtual server objects</returns>
        Public Shared Function GetEnabledVirtualServers() As ObjectList
            Return GetEnabledVirtualServers(0)
        End Function

        ''' <summary>
        '''     Gets a Server object list only containing enabled virtual servers
        ''' </summary>
        ''' <param name="serverId">Select virtual servers of that server id</param>
        ''' <returns>Containing enabled virtual server objects</returns>
        Public Shared Function GetEnabledVirtualServers(serverId As Integer) As ObjectList
            Dim serverObject As New Server()

            Dim wheres As New WhereList
            wheres.Add("Enabled", 1)

            If serverId > 0 Then
                wheres.Add("RealServerId", serverId)
            Else
                ' With serverId 0 this is RealServerId > 0, i.e. every virtual server. A negative
                ' serverId also admits real servers, whose RealServerId is 0.
                wheres.Add("RealServerId", ColumnOperator.GreaterThan, serverId)
            End If

            Return serverObject.GetObjectList(wheres)
        End Function

        ''' <summary>
        '''     Gets a Server object list only containing disabled virtual servers
        ''' </summary>
        ''' <param name="serverId">Select virtual servers of that server id</param>
        ''' <returns>Containing disabled virtual server objects</returns>
        Public Shared Function GetDisabledVirtualServers(serverId As Integer) As ObjectList
            Dim serverObject As New Server()

            Dim wheres As New WhereList
            wheres.Add("Enabled", 0)

            If serverId > 0 Then
                wheres.Add("RealServerId", serverId)
            Else
                ' Same rule as GetEnabledVirtualServers: 0 selects every disabled virtual server,
                ' and a negative id also admits real servers.
                wheres.Add("RealServerId", ColumnOperator.GreaterThan, serverId)
            End If

            Return serverObject.GetObjectList(wheres)
        End Function

        ''' <summary>
        '''     Get list of all virtual servers
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function GetVirtualServers() As ObjectList
            Dim serverObject As New Server()

            Dim wheres As New WhereList
            wheres.Add("RealServerId", ColumnOperator.GreaterThan, 0)

            Return serverObject.GetObjectList(wheres)
        End Function

        ''' <summary>
        '''     Gets a list of servers from a datacenter
        ''' </summary>
        ''' <param name="datacenterId">Datacenter Id to search against</param>
        ''' <returns></returns>
        Public Shared Function GetServersFromDatacenter(datacenterId As Integer) As ObjectList
            Dim serverObject As New Server()

            Dim wheres As New WhereList
            wheres.Add("DatacenterId", datacenterId)
            ' Only servers flagged IsMaster in that datacenter are returned.
            wheres.Add("IsMaster", 1)

            Return serverObject.GetObjectList(wheres)
        End Function

        ''' <summary>
        '''     Gets a list of all enabled servers
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function GetEnabledServers() As ObjectList
            Dim serverObject As New Server()

            Dim wheres As New WhereList
            wheres.Add("Enabled", 1)

            Return serverObject.GetObjectList(wheres)
        End Function

        ''' <summary>
        '''     Gets a list of all enabled servers of an owner
        ''' </summary>
        ''' <param name="userId">Owner to search against, 0 for all owners</param>
        ''' <returns></returns>
        Public Shared Function GetEnabledServers(userId As Integer) As ObjectList
            Dim serverObject As New Server()

            Dim wheres As New WhereList
            wheres.Add("Enabled", 1)

            If userId > 0 Then
                wheres.Add("OwnerId", userId)
            End If

            Return serverObject.GetObjectList(wheres)
        End Function

        ''' <summary>
        '''     Gets a list of all disabled servers
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function GetDisabledServers() As ObjectList
            Dim serverObject As New Server()

            Dim wheres As New WhereList
            wheres.Add("Enabled", 0)

            Return serverObject.GetObjectList(wheres)
        End Function

        ''' <summary>
        '''     Retrieves the server object from the TCACache if possible. This is intended to be used in
        '''     places that will be accessed by web visitors and need to be based on ServerId.
        ''' </summary>
        ''' <param name="serverId">ServerId of server to be retrieved.</param>
        ''' <returns>Server object from the TCACache.</returns>
        Public Shared Function GetServerFromCache(serverId As Integer) As Server
            ' Make a very basic attempt at storing server objects in cache.
            Try
                ' A monitor process asking for its own server gets MonitorConfiguration.ThisServer
                ' back without touching the cache.
                If MonitorConfiguration.MonitorMode <> MonitorMode.None AndAlso
                   MonitorConfiguration.ThisServer.Equals(serverId) Then
                    Return MonitorConfiguration.ThisServer
                End If

                If Cache.IsCacheEnabled() And Utility.IsWebEnvironment Then
                    ' In a web request with caching on, the whole server list is fetched through
                    ' the object-list cache and searched by key on every call. A miss falls
                    ' through to the direct lookup below.
                    Dim cachedServer = CType((New Server() With {.EnableCacheForObjectList = True}).GetObjectList(New WhereList) _
                                         .FindByKey(serverId), Server)
                    If cachedServer IsNot Nothing Then Return cachedServer
                Else
                    'This part will only get triggered if caching is not active, or if we're not rendering a web page.

                    Const key As String = "TCA.ServersByServerId"
                    ' Outside the web path, servers build up in one cached list under this key,
                    ' one entry per id requested. Returned objects are shared, so a change made
                    ' through one caller is seen by every later caller that asks for the same id.
                    Dim servers As List(Of Server) = CType(Cache.GetFromCache(key), List(Of Server))

                    If servers Is Nothing Then servers = New List(Of Server)

                    Dim cachedServer As Server = servers.Find(Function(a) a.ServerId = serverId)

                    If cachedServer IsNot Nothing Then Return cachedServer

                    ' The constructor throws ObjectNotFoundException for an unknown id. That
                    ' exception is not caught here, so on this path the Nothing fallback below is
                    ' not reached.
                    cachedServer = New Server(serverId)
                    servers.Add(cachedServer)
                    Cache.StoreToCache(key, servers)

                    Return cachedServer

                End If
            Catch e As IndexOutOfRangeException
                ' Either exception clears the entire cache, not only this key, and the lookup is
                ' retried directly against the database below.
                Cache.ClearCache()
            Catch e As InvalidOperationException
                Cache.ClearCache()
            End Try

            Dim rsv As New Server
            rsv.ServerId = serverId
            ' Returns Nothing when no row has this id.
            If rsv.Find() Then
                Return rsv
            End If

            Return Nothing
        End Function

        ''' <summary>
        '''     Gets the currently selected server. Similar to 'GetSelectedClient'
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function GetSelectedServer() As Server
            Dim pageVars As Hashtable = Utility.PageLoadVariables
            Dim serverItem As Server

            ' The selected server is stored once per page request in PageLoadVariables. A missing
            ' or non-numeric serverId gives Nothing and is not stored, so it is read again on each
            ' call. A numeric id with no matching row throws ObjectNotFoundException.
            If pageVars(Utility.SelectedServerId) Is Nothing Then
                Dim id As String = HttpContext.Current.Request.QueryString("serverId")

                If id IsNot Nothing Then
                    If IsNumeric(id) Then
                        ' IsNumeric also accepts values such as "2.5", which CInt rounds to 2.
                        pageVars(Utility.SelectedServerId) = New Server(CInt(id))
                        serverItem = CType(pageVars.Item(Utility.SelectedServerId), Server)
                    Else
                        serverItem = Nothing
                    End If
                Else
                    serverItem = Nothing
                End If
            Else
                serverItem = CType(pageVars.Item(Utility.SelectedServerId), Server)
            End If
            Return serverItem
        End Function

#End Region

#Region "Suspension"

        ''' <summary>
        '''     Suspends the server
        ''' </summary>
        ''' <param name="updateBillingStatus">True if billing status should updated, False if it should not.</param>
        Public Sub Suspend(updateBillingStatus As Boolean)
            ' The module command runs first; if it throws, nothing is changed or saved.
            ExecuteModuleCommand(Constants.Server.SuspendCommand)
            ' Records the state at the moment of suspension. Suspending a server that is already
            ' disabled or suspended records 0, so a later Unsuspend leaves it disabled.
            CustomFields("OriginalEnabledStatus") = CInt(IIf(Enabled, 1, 0))
            Enabled = False
            If updateBillingStatus Then BillingStatus = BillingStatus.Suspended
            Save()
        End Sub

        ''' <summary>
        '''     Unsuspends a suspended server
        ''' </summary>
        ''' <param name="updateBillingStatus">True if billing status should updated, False if it should not.</param>
        Public Sub Unsuspend(updateBillingStatus As Boolean)
            ' Get the status before it was server.Suspended.
            ' If the column doesn't exist yet or it's just null, assume it was enabled to begin with.
            Dim originalEnabledStatus As Integer = 1
            ' A missing entry counts as enabled.
            If CustomFields("OriginalEnabledStatus") IsNot Nothing Then _
                originalEnabledStatus = CType(CustomFields("OriginalEnabledStatus"), Integer)

            Enabled = (originalEnabledStatus = 1)
            If updateBillingStatus Then BillingStatus = BillingStatus.Active
            CustomFields("OriginalEnabledStatus") = Nothing
            ' Saved before the module command, so if the command fails the row is already
            ' restored.
            Save()

            ExecuteModuleCommand(Constants.Server.UnsuspendCommand)
        End Sub

#End Region

#Region "IDisposable"

        ''' <summary>
        '''     Generic method to dispose objects.
        ''' </summary>
        ''' <remarks></remarks>
        Protected Overridable Sub DisposeObjects()
            If _serverUtilitiesService IsNot Nothing Then
                _serverUtilitiesService.Dispose()
                _serverUtilitiesService = Nothing
            End If

            If _operatingSystemService IsNot Nothing Then
                _operatingSystemService.Dispose()
                _operatingSystemService = Nothing
            End If

            If _fileSystemService IsNot Nothing Then
                _fileSystemService.Dispose()
                _fileSystemService = Nothing
            End If

            If _remoteModuleService IsNot Nothing Then
                _remoteModuleService.Dispose()
                _remoteModuleService = Nothing
            End If

            If _firewallService IsNot Nothing Then
                _firewallService.Dispose()
                _firewallService = Nothing
            End If

            If _serviceManagerService IsNot Nothing Then
                _serviceManagerService.Dispose()
                _serviceManagerService = Nothing
            End If
        End Sub

        ''' <summary>
        '''     Dispose some objects as soon as we finish with them.
        ''' </summary>
        ''' <param name="disposing"></param>
        ''' <remarks></remarks>
        Protected Overridable Sub Dispose(disposing As Boolean)
            ' Repeated calls release the clients only the first time. The flag is set whether or
            ' not disposing is True.
            If Not _disposed Then
                DisposeObjects()
            End If

            _disposed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub

#End Region
    End Class
End Namespace
