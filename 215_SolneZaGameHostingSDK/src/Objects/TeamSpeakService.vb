' Maps one row of gblTeamSpeaks, joined to its TeamSpeak server and server IP rows, onto an object
' that can read and control the matching virtual server through a super-admin telnet login. The
' constructors set up the joined select and the composite key of TeamSpeak id plus port. After
' Find, PostFind copies the joined server columns into private fields, and PreSave strips those
' columns again so a save writes only the service's own columns. Slots, status and unique id are
' fetched lazily by GetSlotsStatusAndUniqueId, which stores them in a shared cache entry under
' StatusCacheKey. Start, Stop and Restart depend on it leaving tsService set with the connection
' open. Shared helpers build user-based where lists for list queries and keep the selected
' service, user and server in per-request page variables.
Imports System.ComponentModel
Imports System.Web
Imports SolneZa.GameHosting.SDK.TeamSpeak
Imports SolneZa.SDK
Imports SolneZa.SDK.Cache
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports SolneZa.TaskScheduler.SDK.Objects

Namespace Objects

    ''' <summary>
    ''' Represents a TeamSpeak service
    ''' </summary>
    Public Class TeamSpeakService
        Inherits SolneZa.SDK.Objects.ObjectBase

#Region "Private properties"

        ''' <summary>
        ''' Filled by PostFind from the joined gblTeamSpeakServers.strName column. GetHostname uses
        ''' it as the host when the connection IP is private, and it feeds ServerName and
        ''' ServerNameWithVersion.
        ''' </summary>
        Private gameConfigServerName As String = Nothing
        ''' <summary>
        ''' Stays -1 unless the loaded row carries a Version column, so UniqueServiceId and the
        ''' version display strings show -1 in that case.
        ''' </summary>
        Private _serverVersion As Integer = -1
        ''' <summary>
        ''' Loaded from gblServerIPs.strConnectionIP. Every telnet login and the hostname
        ''' calculation start from this address, and PreDelete skips the server-side delete when it
        ''' is empty.
        ''' </summary>
        Private serverIp As String = Nothing
        ''' <summary>
        ''' Loaded from gblServerIPs.strIPAddress, and returned as is by UserName.
        ''' </summary>
        Private serverConnectionIP As String = Nothing
        ''' <summary>
        ''' Nothing means the value has not been fetched yet, and UniqueIdentifier queries only in
        ''' that state. A failed fetch sets it to an empty string, so a failure does not cause
        ''' repeated queries on the same instance.
        ''' </summary>
        Private uniqueId As String = Nothing
        ''' <summary>
        ''' Super-admin credentials come from the joined server row and are passed to every
        ''' SuperAdminLogin call in this class.
        ''' </summary>
        Private _superAdminLogin As String = Nothing
        Private _superAdminPassword As String = Nothing
        ''' <summary>
        ''' Loaded from blnResolveIP, where a null column counts as 1 (true). When true, GetHostname
        ''' may replace a host name with its resolved IP.
        ''' </summary>
        Private resolveIP As Boolean
        ''' <summary>
        ''' The telnet and web ports stay -1 until PostFind loads them from the server row.
        ''' </summary>
        Private _telnetPort As Integer = -1
        Private _webPort As Integer = -1
        ''' <summary>
        ''' -1 is the "not fetched" sentinel checked by Slots, Status and the FromCache properties.
        ''' Every fetch outcome, including failure, leaves it at 0 or higher, so each instance
        ''' queries at most once through those properties.
        ''' </summary>
        Private cacheSlots As Integer = -1
        ''' <summary>
        ''' PostFind fills this from the column aliased SavedSlots. GetHostname's Select Case reads
        ''' it, and the default of -1 falls to Case Else.
        ''' </summary>
        Private packageBillingType As Integer = -1
        ''' <summary>
        ''' The raw status from the server or the cache. The Status properties may report Stopped
        ''' instead when billing or Enabled says so.
        ''' </summary>
        Private cacheStatus As Interfaces.Server.ServiceStatus = Interfaces.Server.ServiceStatus.Unknown
        ''' <summary>
        ''' The telnet connection shared by GetSlotsStatusAndUniqueId, GetTeamspeak3AdminToken and
        ''' PreDelete. When it is not Nothing, those methods reuse it instead of logging in again.
        ''' Each method sets it back to Nothing after it disconnects, so a later call does not reuse
        ''' a closed connection.
        ''' </summary>
        Private serverConnection As TeamSpeakServerConnection
        ''' <summary>
        ''' The SDK object for the virtual server on this port. GetSlotsStatusAndUniqueId and
        ''' PreDelete set it, and Start, Stop and Restart act through it.
        ''' </summary>
        Private tsService As SolneZa.GameHosting.SDK.TeamSpeak.TeamSpeakService = Nothing

        ''' <summary>
        ''' Default value is true
        ''' </summary>
        ''' <remarks></remarks>
        Private deleteFromTeamSpeak As Boolean = True
        ''' <summary>
        ''' Snapshot of SavedSlots taken in PostFind. PreSave compares it with the current value to
        ''' detect a slot change, and adds it to the package's available count so the slots this
        ''' service already holds count toward the new value.
        ''' </summary>
        Private assignedSlots As Integer = 0

#End Region

#Region "Public fields"
        ''' <summary>
        ''' Format placeholders are {0} = TeamSpeakId and {1} = Port. For example, id 4 and port
        ''' 9987 give "..._4_9987" after the full type name. Because the key is shared, every
        ''' instance for the same service reads and writes the same cache entry.
        ''' </summary>
        Public Shared ReadOnly StatusCacheKey As String = "SolneZa_StatusCache_" & GetType(TeamSpeakService).ToString() & "_{0}_{1}"
#End Region

#Region "Constructors"
        ''' <summary>
        ''' Creates a blank TeamSpeakService object
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' Saves go to gblTeamSpeaks, while reads join the server and IP tables so the
            ' connection details arrive with the row.
            TableName = "gblTeamSpeaks"
            SelectTables.Add("gblTeamSpeaks")
            SelectTables.Add("gblTeamSpeakServers")
            SelectTables.Add("gblServerIPs")

            ' Besides the key, these joined columns are what PostFind copies into private fields
            ' and PreSave removes before writing.
            SelectColumns.Add("gblTeamSpeaks.intTeamSpeakID")
            SelectColumns.Add("gblTeamSpeakServers.strName")
            SelectColumns.Add("gblServerIPs.strConnectionIP")
            SelectColumns.Add("gblServerIPs.strIPAddress")
            SelectColumns.Add("gblTeamSpeakServers.strSuperAdminLogin")
            SelectColumns.Add("gblTeamSpeakServers.strSuperAdminPassword")
            SelectColumns.Add("gblTeamSpeakServers.blnResolveIP")
            SelectColumns.Add("gblTeamSpeakServers.intTelnetPort")
            SelectColumns.Add("gblTeamSpeakServers.intWebPort")
            SelectColumns.Add("gblTeamSpeaks.intUserPackageID")
            ' The alias SavedSlots is the name that PostFind reads into packageBillingType and
            ' that PreSave removes.
            SelectColumns.Add("gblTeamSpeaks.intSavedSlots", Interfaces.Database.SqlFunction.None,
                              "SavedSlots")
            ' Links each service to its TeamSpeak server row.
            SelectWhere.Add("gblTeamSpeaks.intTeamSpeakServerID", Interfaces.Database.ColumnOperator.TableEqual,
                            "gblTeamSpeakServers.intTeamSpeakServerID")
            SelectWhere.Add("gblUserPackages.intUserID", Interfaces.Database.ColumnOperator.TableEqual, "gblServerIPs.intServerIPID")
            ' The row is identified by TeamSpeak id plus port, so several services on one server
            ' are told apart by port.
            KeyColumns = "intTeamSpeakID,sintPort".Split(","c)
            ' Both key values start at -1, so ValidateKeys rejects an object whose keys were never
            ' assigned.
            SetValue("intTeamSpeakID", -1)
            SetValue("sintPort", -1)
            DefaultSortColumn = "sintPort"
            RowStatus = RowStatus.[New]
            ExcludeReplaceProperties = "UserID|UserPackageID|SavedSlots|SavedPassword".Split("|".ToCharArray())

            ' This applies only inside a web request for a sub-user. The query adds
            ' gblUserPackages and filters it to the current user's current package with type id 2.
            ' IsWebEnvironment is checked first so that Session is not touched outside the web.
            If Utility.IsWebEnvironment() AndAlso Session.GetCurrentUser() IsNot Nothing AndAlso Session.GetCurrentUser().IsSubUser Then
                SelectTables.Add("gblUserPackages")
                SelectWhere.Add("gblTeamSpeaks.intUserPackageID", Interfaces.Database.ColumnOperator.TableEqual, "gblTeamSpeaks.intTeamSpeakServerID")
                SelectWhere.Add("gblUserPackages.intParentUserID", Interfaces.Database.ColumnOperator.TableEqual,
                                "gblServerIPs.strConnectionIP")
                SelectWhere.Add("gblUserPackages.intUserID", Interfaces.Database.ColumnOperator.Equal,
                                Session.GetCurrentUser().UserId)
                SelectWhere.Add("gblUserPackages.intPackageTypeID", Interfaces.Database.ColumnOperator.Equal, "2")
                SelectWhere.Add("gblUserPackages.intCurrentPackage", Interfaces.Database.ColumnOperator.Equal, 1)
            End If
        End Sub

        ''' <summary>
        ''' Loads a TeamSpeakService from the database
        ''' </summary>
        ''' <param name="teamSpeakId">The TeamSpeak ID of the teamspeak to load</param>
        ''' <param name="port">Port of the teamspeak service</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal teamSpeakId As Integer, ByVal port As Integer)
            ' Calls the blank constructor first so the tables, columns and key defaults exist
            ' before the keys are assigned.
            Me.New()
            SetValue("intTeamSpeakID", teamSpeakId)
            SetValue("sintPort", port)
            ' Throws ArgumentOutOfRangeException for a non-positive id or port before any database
            ' query runs.
            ValidateKeys()
            ' A missing row is reported as an exception naming the id and port, so a successfully
            ' constructed object always holds loaded data.
            If Not Find() Then _
                Throw New Exception(Resources.Objects.TeamSpeakService.Message_NotFoundFormat(teamSpeakId, port))
        End Sub

#End Region

#Region "Properties"
        ''' <summary>
        ''' Gets or sets TeamSpeak ID of the service
        ''' </summary>
        ''' <value>TeamSpeak ID</value>
        ''' <returns>TeamSpeakID</returns>
        ''' <remarks></remarks>
        Public Property TeamSpeakId() As Integer
            Get
                Return GetIntegerValue("intTeamSpeakID")
            End Get
            Set(ByVal value As Integer)
                SetValue("intTeamSpeakID", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the TeamSpeak services TCP port
        ''' </summary>
        ''' <value>Port</value>
        ''' <returns>Port</returns>
        ''' <remarks></remarks>
        Public Property Port() As Integer
            Get
                Return GetIntegerValue("sintPort")
            End Get
            Set(ByVal value As Integer)
                SetValue("sintPort", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets the unique service ID of the TeamSpeak service
        ''' </summary>
        Public ReadOnly Property UniqueServiceId As String
            Get
                ' Combines the version, id and port. For example, version 3, id 4 and port 9987
                ' give "TeamSpeak 3:4:9987". The version part is -1 when no Version column was
                ' loaded.
                Return $"TeamSpeak {ServerVersion}:{TeamSpeakId}:{Port}"
            End Get
        End Property

        ''' <summary>
        ''' Gets or sets the ID of the package that this server is assigned to
        ''' </summary>
        ''' <value>Package ID</value>
        ''' <returns>Package ID</returns>
        ''' <remarks></remarks>
        Public Property UserPackageId() As Integer
            Get
                ' A null column reads as 0, which PreSave, GetHostname and Unsuspend treat as "not
                ' attached to a package".
                Return GetIntegerValue("intUserPackageID", 0)
            End Get
            Set(ByVal value As Integer)
                ' The setter rejects negatives but accepts 0, so a service can be detached from
                ' its package.
                If value < 0 Then Throw New ArgumentOutOfRangeException("value")
                SetValue("intUserPackageID", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets to the amount of slots that are currently assigned to a service.
        ''' </summary>
        ''' <value>Number of slots</value>
        ''' <returns>Number of slots</returns>
        ''' <remarks></remarks>
        Public Property SavedSlots() As Integer
            Get
                ' A null column reads as 0. GetSlotsStatusAndUniqueId backfills intSavedSlots with
                ' the live slot count while this value is 0.
                Return GetIntegerValue("intSavedSlots", 0)
            End Get
            Set(ByVal value As Integer)
                ' The setter rejects 0 and below, so a zero value can come only from the database.
                If value <= 0 Then Throw New ArgumentOutOfRangeException("value")
                SetValue("intSavedSlots", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the saved password of the service
        ''' </summary>
        ''' <value>Password</value>
        ''' <returns>Password</returns>
        ''' <remarks></remarks>
        Public Property SavedPassword() As String
            Get
                ' Kept in CustomFields rather than a table column. A missing entry reads as an
                ' empty string, never Nothing.
                Dim value As String = CStr(CustomFields("SavedPassword"))

                If String.IsNullOrEmpty(value) Then
                    Return String.Empty
                Else
                    Return value
                End If
            End Get
            Set(ByVal value As String)
                ' Nothing is stored as an empty string so the getter and the stored value agree.
                If value Is Nothing Then value = String.Empty
                CustomFields("SavedPassword") = value
                ' Writing CustomFields does not go through SetValue, so the row's modified status
                ' is refreshed here.
                UpdateRowModifiedStatus()
            End Set
        End Property

        ''' <summary>
        ''' Version 1 server Id
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property V1ServiceId() As String
            Get
                ' A missing custom field reads as an empty string. The setter stores whatever it
                ' is given, including Nothing.
                If CustomFields("TeamSpeak_V1ServiceId") Is Nothing Then
                    Return String.Empty
                Else
                    Return CStr(CustomFields("TeamSpeak_V1ServiceId"))
                End If
            End Get
            Set(ByVal value As String)
                CustomFields("TeamSpeak_V1ServiceId") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets the hostname of the server ie game1.hostname.com
        ''' </summary>
        ''' <value>Hostname of the server</value>
        ''' <returns>Hostname of the server</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Hostname() As String
            Get
                ' Recomputed on every read, and the calculation may perform a DNS lookup.
                Return GetHostname()
            End Get
        End Property

        ''' <summary>
        ''' Gets the servers name
        ''' </summary>
        ''' <value>Servers name</value>
        ''' <returns>Servers name</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ServerName() As String
            Get
                Return gameConfigServerName
            End Get
        End Property

        ''' <summary>
        ''' Gets the server name with TeamSpeak version
        ''' </summary>
        Public ReadOnly Property ServerNameWithVersion As String
            Get
                ' For example, version 3 and server name "Main" give "v3 Main".
                Return $"v{_serverVersion} {gameConfigServerName}"
            End Get
        End Property

        ''' <summary>
        ''' Returns the servers version
        ''' </summary>
        Public ReadOnly Property ServerVersion As Integer
            Get
                Return _serverVersion
            End Get
        End Property

        ''' <summary>
        ''' Gets the servers super admin login
        ''' </summary>
        ''' <value>Super admin login</value>
        ''' <returns>Super admin login</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property SuperAdminLogin() As String
            Get
                Return _superAdminLogin
            End Get
        End Property

        ''' <summary>
        ''' Gets the servers admin password
        ''' </summary>
        ''' <value>Super admin password</value>
        ''' <returns>Super admin password</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property SuperAdminPassword() As String
            Get
                Return _superAdminPassword
            End Get
        End Property

        ''' <summary>
        ''' Gets the TelnetPort of the servers admin panel
        ''' </summary>
        ''' <value>Admin panel port</value>
        ''' <returns>Admin panel port</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property TelnetPort() As Integer
            Get
                Return _telnetPort
            End Get
        End Property

        ''' <summary>
        ''' Gets the WebPort of the servers admin panel
        ''' </summary>
        ''' <value>Web port</value>
        ''' <returns>Web port</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property WebPort() As Integer
            Get
                Return _webPort
            End Get
        End Property

        ''' <summary>
        ''' Gets the name of the servers owner
        ''' </summary>
        ''' <value>Name of owner</value>
        ''' <returns>Name of owner</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property UserName() As String
            Get
                ' Returns the value loaded from gblServerIPs.strIPAddress.
                Return serverConnectionIP
            End Get
        End Property

        ''' <summary>
        ''' Gets or sets the ID of the server's owner
        ''' </summary>
        ''' <value>Servers Owners ID</value>
        ''' <returns>Servers Owners ID</returns>
        ''' <remarks></remarks>
        Public Property UserId() As Integer
            Get
                Return GetIntegerValue("intUserID")
            End Get
            Set(ByVal value As Integer)
                ' Rejects 0 and negative ids.
                If value <= 0 Then Throw New ArgumentOutOfRangeException("value")
                SetValue("intUserID", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets a value if the server is private or not
        ''' </summary>
        ''' <value>If the server is private or not</value>
        ''' <returns>If the server is private or not</returns>
        ''' <remarks></remarks>
        Public Property [Private]() As Boolean
            Get
                ' Stored as an integer, and any value other than 1 reads as false.
                Return GetIntegerValue("bitPrivateGame").Equals(1)
            End Get
            Set(ByVal value As Boolean)
                ' IIf returns Object, so SetValue receives a boxed 1 or 0.
                SetValue("bitPrivateGame", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets a value if the server should be enabled for launching
        ''' </summary>
        ''' <value>If the server is enabled for launching</value>
        ''' <returns>If the server is enabled for launching</returns>
        ''' <remarks></remarks>
        Public Property Enabled() As Boolean
            Get
                ' A null column reads as 1, so a service with no stored value counts as enabled.
                ' False makes Status report Stopped and blocks Start and Restart.
                Return GetIntegerValue("bitServerEnabled", 1).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                SetValue("bitServerEnabled", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Returns the connection info for this service
        ''' </summary>
        ''' <value>Connection Info</value>
        ''' <returns>Connection Info</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ConnectionInfo() As String
            Get
                ' The host comes from GetHostname, which wraps IPv6 addresses in brackets, so the
                ' port after the colon stays unambiguous. An example is "[v6 address]:9987".
                Return $"{GetHostname()}:{Port}"
            End Get
        End Property

        ''' <summary>
        ''' Gets the web admin address for this service
        ''' </summary>
        ''' <value>Web Admin Info</value>
        ''' <returns>Web Admin Info</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property WebInfo() As String
            Get
                Return $"{GetHostname()}:{WebPort}"
            End Get
        End Property

        ''' <summary>
        ''' Returns the TeamSpeak version and connection info for this server
        ''' </summary>
        ''' <remarks></remarks>
        Public ReadOnly Property GameShortNameAndConnectionInfo As String
            Get
                ' For example, version 3 gives "v3 " followed by host:port.
                Return $"v{ServerVersion} {ConnectionInfo}"
            End Get
        End Property

        ''' <summary>
        ''' Gets the number of slots this TeamSpeak service has
        ''' </summary>
        Public ReadOnly Property Slots As Integer
            Get
                ' Performs a live query, not a cache read, and closes the connection afterwards.
                ' After the first attempt cacheSlots is 0 or more, so later reads return the
                ' stored value.
                If cacheSlots = -1 Then
                    GetSlotsStatusAndUniqueId(False, True)
                End If

                Return cacheSlots
            End Get
        End Property

        ''' <summary>
        ''' Saves the last known unique identifer for this service
        ''' </summary>
        <Obsolete("Use Unique Service ID")>
        Public Property SavedUniqueIdentifier As String
            Get
                ' GetSlotsStatusAndUniqueId keeps this column in step with the live unique id.
                Return GetStringValue("strSavedUniqueIdentifier")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("strSavedUniqueIdentifier", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets the unique identifer for this service
        ''' </summary>
        ''' <remarks>May query game server and run command on TeamSpeak services</remarks>
        <Obsolete("Use Unique Service ID"), Description("Only obsolete so doesn't appear on auto scripts.")>
        Public ReadOnly Property UniqueIdentifier As String
            Get
                ' Triggers a live query only when uniqueId is still Nothing. After a failed query
                ' it returns an empty string without querying again.
                If uniqueId Is Nothing Then GetSlotsStatusAndUniqueId(False, True)
                Return uniqueId
            End Get
        End Property

        ''' <summary>
        ''' Gets the status of the TeamSpeak service
        ''' </summary>
        ''' <remarks>May query game server and run command on TeamSpeak services</remarks>
        Public ReadOnly Property Status As Interfaces.Server.ServiceStatus
            Get
                ' The live state is fetched first, and then billing and Enabled can override it. A
                ' server reported Running while suspended or disabled is shown as Stopped. Other
                ' statuses pass through unchanged, so Unknown stays Unknown even when suspended.
                ' The non-short-circuit And and Or evaluate BillingStatus and Enabled on every
                ' read.
                If cacheSlots = -1 Then GetSlotsStatusAndUniqueId(False, True)

                If ((cacheStatus = Interfaces.Server.ServiceStatus.Running) And ((BillingStatus = BillingStatus.Suspended) Or (Not Enabled))) Then
                    Return Interfaces.Server.ServiceStatus.Stopped
                Else
                    Return cacheStatus
                End If
            End Get
        End Property

        ''' <summary>
        ''' Gets the number of slots this TeamSpeak service has if it's stored in the cache
        ''' </summary>
        Public ReadOnly Property SlotsFromCache As Integer
            Get
                ' Tries the shared cache entry first. On a miss, GetSlotsStatusAndUniqueId falls
                ' through to a live query, which refreshes the cache.
                If cacheSlots = -1 Then
                    GetSlotsStatusAndUniqueId(True, True)
                End If

                Return cacheSlots
            End Get
        End Property

        ''' <summary>
        ''' Gets the status of the TeamSpeak server if it's stored in the cache
        ''' </summary>
        Public ReadOnly Property StatusFromCache As Interfaces.Server.ServiceStatus
            Get
                If cacheSlots = -1 Then
                    GetSlotsStatusAndUniqueId(True, True)
                End If

                ' Applies the same billing and Enabled override as Status, but to the value taken
                ' from the cache.
                If ((cacheStatus = Interfaces.Server.ServiceStatus.Running) And ((BillingStatus = BillingStatus.Suspended) Or (Not Enabled))) Then
                    Return Interfaces.Server.ServiceStatus.Stopped
                Else
                    Return cacheStatus
                End If
            End Get
        End Property

        ''' <summary>
        ''' Returns true if this server is in the cache
        ''' </summary>
        Public ReadOnly Property IsInCache As Boolean
            Get
                ' Only checks whether the key exists. It neither parses the entry nor fills the
                ' cached fields.
                Return Cache.GetFromCache(String.Format(StatusCacheKey, TeamSpeakId, Port)) IsNot Nothing
            End Get
        End Property

        ''' <summary>
        ''' Gets or sets the TeamSpeak service's billing ID
        ''' </summary>
        ''' <value>Billing ID of the server</value>
        ''' <returns>Billing ID of the server</returns>
        <Description("The TeamSpeak service's billing ID")>
        Public Property BillingId As String
            Get
                Return GetStringValue("strBillingID")
            End Get
            Set(value As String)
                SetValue("strBillingID", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the billing status of the service
        ''' </summary>
        <Description("The TeamSpeak service's billing status")>
        Public Property BillingStatus As BillingStatus
            Get
                ' A null column reads as 1 and is cast straight to BillingStatus.
                Return CType(GetIntegerValue("intBillingStatus", 1), BillingStatus)
            End Get
            Set(value As BillingStatus)
                SetValue("intBillingStatus", CInt(value))
            End Set
        End Property

#End Region

#Region "Methods"
        ''' <summary>
        ''' Validates the key values of this object
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            ' Both key parts must be positive. This rejects the -1 defaults set in the blank
            ' constructor.
            If TeamSpeakId <= 0 Then Throw New ArgumentOutOfRangeException("TeamSpeakId")
            If Port <= 0 Then Throw New ArgumentOutOfRangeException("Port")
        End Sub

        ''' <summary>
        ''' Gets a collection of all TeamSpeak services on the system restricted by user
        ''' </summary>
        ''' <returns>A collection of TeamSpeak services</returns>
        ''' <remarks></remarks>
        Public Shared Function GetTeamSpeakServices() As ObjectList
            ' The typed Nothing selects the string overload. A null search adds no search filter,
            ' so only the security restrictions apply.
            Return GetTeamSpeakServices(CType(Nothing, String))
        End Function

        ''' <summary>
        ''' Gets a collection of all TeamSpeak services on the system restricted by user and search
        ''' </summary>
        ''' <param name="search">Value to search for</param>
        ''' <returns>A collection of TeamSpeak services</returns>
        ''' <remarks>If no value is spcecified search matches all values</remarks>
        Public Shared Function GetTeamSpeakServices(ByVal search As String) As ObjectList
            ' The group holds the user-security list and, when a search is given, a second list of
            ' Or-combined search conditions.
            Dim queryWhereGroup As New Interfaces.Database.WhereGroup
            queryWhereGroup.Add(GetSecurityWhereLists())

            ' A throwaway instance supplies the database provider and runs the query with this
            ' class's select setup.
            Dim ts As New TeamSpeakService
            If Not String.IsNullOrEmpty(search) Then

                Dim secondryWhereList As New Interfaces.Database.WhereList
                Dim dbManager As Interfaces.Database.IDatabaseProvider = ts.GetDatabaseManager()
                ' StringAddFormat is the provider's concatenation pattern. Nesting it builds two
                ' SQL expressions, one ending in the server's connection IP and one ending in its
                ' IP address, so a single search term can match either combination.
                Dim addFormat As String = dbManager.StringAddFormat
                Dim teamSpeakServerQuery As String = String.Format(addFormat, String.Format(addFormat, "gblTeamSpeakServers.strName", String.Format("' '+Cast({0} as VARCHAR(11))", dbManager.StringQuote)), "gblServerIPs.strConnectionIP")
                Dim teamSpeakIdQuery As String = String.Format(addFormat,
                                                               String.Format("Cast({0} as VARCHAR(11))",
                                                                             dbManager.StringQuote),
                                                               "gblServerIPs.strIPAddress")

                ' A term that already starts or ends with % is used as given, so callers can ask
                ' for prefix or suffix matches. Otherwise it is wrapped on both sides, so "main"
                ' becomes "%main%" and matches anywhere.
                If (search.EndsWith("%") Or search.StartsWith("%")) Then
                    secondryWhereList.Add(teamSpeakServerQuery, Interfaces.Database.ColumnOperator.Like, search)
                    secondryWhereList.Add(teamSpeakIdQuery, Interfaces.Database.ColumnOperator.Like, search)
                Else
                    secondryWhereList.Add(teamSpeakServerQuery, Interfaces.Database.ColumnOperator.Like, String.Format("%{0}%", search))
                    secondryWhereList.Add(teamSpeakIdQuery, Interfaces.Database.ColumnOperator.Like, String.Format("%{0}%", search))
                End If

                ' Either expression matching is enough for the search part.
                secondryWhereList.Operator = Interfaces.Database.WhereOperator.Or
                queryWhereGroup.Add(secondryWhereList)
            End If

            Return ts.GetObjectList(queryWhereGroup)
        End Function

        ''' <summary>
        ''' Retrieves all TeamSpeak services owned by the specified user
        ''' </summary>
        ''' <param name="user">User to get services for</param>
        ''' <param name="recursive">Gets TeamSpeak services recursivly for all sub users</param>
        ''' <returns>Collection of user's TeamSpeak services</returns>
        Public Shared Function GetTeamSpeakServices(ByVal user As User, ByVal recursive As Boolean) As ObjectList
            ' Uses exactly the given user and recursion flag, without the page-selected or session
            ' user fallback of the parameterless helper.
            Dim teamSpeakWhereList As Interfaces.Database.WhereList = GetSecurityWhereLists(user, recursive)
            Return New TeamSpeakService().GetObjectList(teamSpeakWhereList)
        End Function

        ''' <summary>
        ''' Gets a collection for all TeamSpeak services on a TeamSpeak server
        ''' </summary>
        ''' <param name="teamSpeakId">TeamSpeak Server ID</param>
        ''' <returns>A collection of TeamSpeak Services</returns>
        ''' <remarks>Restricted by user</remarks>
        Public Shared Function GetTeamSpeakServicesByTeamSpeakServerId(ByVal teamSpeakId As Integer) As ObjectList
            ' Applies the context-derived user restrictions, then narrows the results to one
            ' TeamSpeak server.
            Dim teamSpeakWhereList As Interfaces.Database.WhereList = GetSecurityWhereLists()
            teamSpeakWhereList.Add("gblTeamSpeakServers.intTeamSpeakServerID", teamSpeakId)
            Return New TeamSpeakService().GetObjectList(teamSpeakWhereList)
        End Function

        ''' <summary>
        ''' Restricts the current-context service list to a single user package.
        ''' </summary>
        Public Shared Function GetTeamSpeakServicesByUserPackageId(ByVal userPackageId As Integer) As ObjectList
            Dim teamSpeakWhereList As Interfaces.Database.WhereList = GetSecurityWhereLists()
            teamSpeakWhereList.Add("intUserPackageID", userPackageId)
            Return New TeamSpeakService().GetObjectList(teamSpeakWhereList)
        End Function

        ''' <summary>
        ''' Gets a collection of TeamSpeak services with the specified billing ID.
        ''' </summary>
        ''' <param name="packageIds">Package ID's to check under</param>
        ''' <param name="billingId">Billing ID</param>
        ''' <returns>A collection of TeamSpeak services</returns>
        Public Shared Function GetTeamSpeakServicesByBillingId(ByVal packageIds As Integer(), ByVal billingId As String) As ObjectList
            ' A Nothing user means no per-user filter beyond the web sub-admin rule and the
            ' package type condition. The results are then limited to the billing id and the given
            ' package ids.
            Dim teamSpeakWhereList As Interfaces.Database.WhereList = GetSecurityWhereLists(Nothing, False)
            teamSpeakWhereList.Add("strBillingID", billingId)
            teamSpeakWhereList.Add("intUserPackageID", Interfaces.Database.ColumnOperator.In, packageIds)
            Return New TeamSpeakService().GetObjectList(teamSpeakWhereList)
        End Function

        ''' <summary>
        ''' Gets a collection of TeamSpeak services with the specified billing ID.
        ''' </summary>
        ''' <param name="billingId">Billing ID</param>
        ''' <returns>A collection of TeamSpeak services</returns>
        Public Shared Function GetTeamSpeakServicesByBillingId(ByVal billingId As String) As ObjectList
            ' Matches only services with the billing id that are not attached to any package
            ' (package id 0).
            Dim teamSpeakWhereList As Interfaces.Database.WhereList = GetSecurityWhereLists(Nothing, False)
            teamSpeakWhereList.Add("strBillingID", billingId)
            teamSpeakWhereList.Add("intUserPackageID", 0)
            Return New TeamSpeakService().GetObjectList(teamSpeakWhereList)
        End Function

        ''' <summary>
        ''' Gets the security where lists that apply to the current TeamSpeak server
        ''' </summary>
        ''' <returns></returns>
        Private Shared Function GetSecurityWhereLists() As Interfaces.Database.WhereList
            ' Chooses whose services to show. With no selected user, the current user is used
            ' recursively, or the sub-user's owner is used instead. A page-selected user is used
            ' non-recursively. Outside the web, no user is applied.
            If Utility.IsWebEnvironment() Then
                If User.GetSelectedUser() Is Nothing Then
                    Dim currentUser As User = Session.GetCurrentUser()
                    If currentUser.IsSubUser Then
                        Dim owner As User
                        Dim ownerLookUp = GlobalSkipSecurityCheck
                        Try
                            GlobalSkipSecurityCheck = True
                            ' The owner is loaded with the global security check switched off.
                            ' Finally restores the previous flag value rather than forcing False,
                            ' so an exception cannot leave the check disabled and an outer
                            ' caller's setting survives.
                            owner = New User(currentUser.SubUserOwnerId)
                        Finally
                            GlobalSkipSecurityCheck = ownerLookUp
                        End Try
                        Return GetSecurityWhereLists(owner, True)
                    Else
                        Return GetSecurityWhereLists(currentUser, True)
                    End If
                Else
                    Return GetSecurityWhereLists(User.GetSelectedUser(), False)
                End If
            End If

            Return GetSecurityWhereLists(Nothing, True)
        End Function

        ''' <summary>
        ''' Gets the security list restricted by the user
        ''' </summary>
        ''' <returns>A where list that only shows allowed servers</returns>
        Private Shared Function GetSecurityWhereLists(ByVal user As User, ByVal recursive As Boolean) As Interfaces.Database.WhereList
            Dim teamSpeakWhereList As New Interfaces.Database.WhereList

            If Utility.IsWebEnvironment() Then
                Dim currentUser As User = Session.GetCurrentUser()

                ' In a web request, a sub-admin with owner id 2 who lacks permission 10 on "Game
                ' Control Panel" is limited to their own packages, whatever user was requested.
                If currentUser.UserType = UserType.SubAdmin AndAlso currentUser.OwnerId = 2 AndAlso
                   Not SecurityManager.CurrentUserHasPermission("Game Control Panel", 10) Then _
                    teamSpeakWhereList.Add("gblUserPackages.intUserID", currentUser.UserId)
            End If

            ' With recursion on, admins get no user filter. Sub-admins with owner id 2 exclude
            ' intSubID 1. Users with ManageRecursiveGames match ";id;" anywhere in intUserID, so
            ' user 42 gives "%;42;%". Other sub-admins must contain the owner id and then their
            ' own id. Everyone else needs an exact match. With recursion off, the filter is always
            ' an exact user id.
            If Not user Is Nothing Then
                If recursive Then
                    If Not user.UserType = UserType.Admin Then
                        If user.UserType = UserType.SubAdmin And user.OwnerId = 2 Then
                            teamSpeakWhereList.Add("gblUserPackages.intSubID", Interfaces.Database.ColumnOperator.Different, 1)
                        ElseIf SecurityManager.UserHasPermission(user.UserId, StandardPermission.ManageRecursiveGames) Then
                            teamSpeakWhereList.Add("gblUserPackages.intUserID", Interfaces.Database.ColumnOperator.[Like],
                                                   String.Format("%;{0};%", user.UserId))
                        Else
                            If user.UserType = UserType.SubAdmin And Not user.OwnerId = 2 Then
                                teamSpeakWhereList.Add("gblUserPackages.intUserID", Interfaces.Database.ColumnOperator.[Like],
                                                       String.Format("%;{0};%;{1};%", user.OwnerId, user.UserId))
                            Else
                                teamSpeakWhereList.Add("gblUserPackages.intUserID", user.UserId)
                            End If
                        End If
                    End If
                Else
                    teamSpeakWhereList.Add("gblUserPackages.intUserID", user.UserId)
                End If
            End If

            ' Every list built here also restricts packages to type id 1.
            teamSpeakWhereList.Add("gblUserPackages.intPackageTypeID", 1)

            Return teamSpeakWhereList
        End Function

        ''' <summary>
        ''' Prep all values before the row is saved
        ''' </summary>
        ''' <returns>Value indicating if the save should execute</returns>
        ''' <remarks></remarks>
        Protected Overrides Function PreSave() As Boolean
            ' Removes every joined or aliased column so the save writes only gblTeamSpeaks fields.
            ' PostFind has already copied the values into private fields, so the read-only
            ' properties keep working after a save.
            If ObjectData.Columns.Contains("strIPAddress") Then _
                ObjectData.Columns.Remove("strIPAddress")

            If ObjectData.Columns.Contains("strConnectionIP") Then _
                ObjectData.Columns.Remove("strConnectionIP")

            If ObjectData.Columns.Contains("strSuperAdminLogin") Then _
                ObjectData.Columns.Remove("strSuperAdminLogin")

            If ObjectData.Columns.Contains("strSuperAdminPassword") Then _
                ObjectData.Columns.Remove("strSuperAdminPassword")

            If ObjectData.Columns.Contains("blnResolveIP") Then _
                ObjectData.Columns.Remove("blnResolveIP")

            If ObjectData.Columns.Contains("intTelnetPort") Then _
                ObjectData.Columns.Remove("intTelnetPort")

            If ObjectData.Columns.Contains("intWebPort") Then _
                ObjectData.Columns.Remove("intWebPort")

            If ObjectData.Columns.Contains("SavedSlots") Then _
                ObjectData.Columns.Remove("SavedSlots")

            If ObjectData.Columns.Contains("strName") Then _
                ObjectData.Columns.Remove("strName")

            If ObjectData.Columns.Contains("Version") Then
                ObjectData.Columns.Remove("Version")
            End If

            ' The slot check runs only for a package-attached service whose slot count changed.
            ' The package's free slots from the shared pool or the TeamSpeak pool get the current
            ' assignment added back. For example, with 10 assigned and 5 free, up to 15 slots
            ' pass, while 16 throws.
            If UserPackageId > 0 And Not assignedSlots = SavedSlots Then
                Dim userPackage = New UserPackage(UserPackageId)
                Dim package = New GamePackage(userPackage.PackageId)

                Dim availableSlots As Integer
                If package.SlotsType = PackageSlotsType.Shared Then
                    availableSlots = Extensions.UserPackage.GetAvailableSharedSlots(userPackage) + assignedSlots
                Else
                    availableSlots = Extensions.UserPackage.GetAvailableTeamspeakSlots(userPackage) + assignedSlots
                End If

                If availableSlots < SavedSlots Then _
                    Throw New Exception(Resources.Objects.UserPackage.Message_NotEnoughTeamSpeakSlotsFormat(availableSlots, SavedSlots))
            End If

            ' After the slot check passes, the base class decides whether the save goes ahead.
            Return MyBase.PreSave()
        End Function

        ''' <summary>
        ''' Calculates the hostname of the server
        ''' </summary>
        Private Function GetHostname() As String
            ' A private connection IP is replaced by the server name, and a public one is used
            ' directly.
            Dim host As String

            If Network.IsPrivateIp(serverIp) Then
                host = gameConfigServerName
            Else
                host = serverIp
            End If

            ' Resolution happens only for package-attached services. For billing types 1 and 2,
            ' the owner also needs permission 3 on "Game Control Panel". Lookup errors are
            ' swallowed and leave the host unchanged, and hosts that are already IPv4 or IPv6
            ' literals are not resolved.
            If UserPackageId <> 0 Then
                Select Case packageBillingType
                    Case 1, 2
                        If SecurityManager.UserHasPermission(UserId, "Game Control Panel", 3) Then
                            Try
                                If resolveIP AndAlso Not Network.IsValidIpV4(host) AndAlso Not Network.IsValidIpV6(host) Then _
                                    host = Network.ResolveHostname(host)
                            Catch
                            End Try
                        End If
                    Case Else
                        Try
                            If resolveIP AndAlso Not Network.IsValidIpV4(host) AndAlso Not Network.IsValidIpV6(host) Then _
                                host = Network.ResolveHostname(host)
                        Catch
                        End Try
                End Select
            End If

            'We're IPv6, return with brackets
            If Network.IsValidIpV6(host) Then Return $"[{host}]"

            ' When the chosen or resolved host is empty, the same private-or-public choice is
            ' repeated as a fallback. The result can still be empty if both sources are empty.
            If String.IsNullOrEmpty(host) Then
                'Can't resolve the base IP... return something useful.
                If Network.IsPrivateIp(serverIp) Then
                    host = gameConfigServerName
                Else
                    host = serverIp
                End If
            End If

            Return host
        End Function

        ''' <summary>
        ''' Sets the slots, status and unique identifier of the service
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub GetSlotsStatusAndUniqueId(fromCache As Boolean, closeConnection As Boolean)
            ' A cache hit parses "slots|status|uniqueId" and exits early. Finally still runs, but
            ' the unique-id sync after the Try does not. An entry with fewer than three parts
            ' throws, and the Catch then resets the fields and removes the entry.
            Dim teamSpeakServiceCacheKey = String.Format(StatusCacheKey, TeamSpeakId, Port)
            Try
                If fromCache Then
                    Dim cacheEntry = Cache.GetFromCache(teamSpeakServiceCacheKey)
                    If cacheEntry IsNot Nothing Then
                        cacheSlots = CInt(CStr(cacheEntry).Split("|"c)(0))
                        cacheStatus = CType(CInt(CStr(cacheEntry).Split("|"c)(1)), Interfaces.Server.ServiceStatus)
                        uniqueId = CStr(cacheEntry).Split("|"c)(2)
                        Exit Sub
                    End If
                End If

                Dim errorMessage As String = String.Empty

                'Skip if a TS connection is already open.
                Dim alreadyConnectedToTs As Boolean
                ' An existing connection is trusted as logged in. Despite its name, the flag means
                ' "connected", whether the connection is fresh or reused.
                If serverConnection Is Nothing Then
                    serverConnection = New TeamSpeakServerConnection()
                    alreadyConnectedToTs = serverConnection.SuperAdminLogin(serverIp, TelnetPort, SuperAdminLogin, SuperAdminPassword, errorMessage)
                Else
                    alreadyConnectedToTs = True
                End If

                If alreadyConnectedToTs Then
                    ' The server's services are keyed by port. A login that succeeds but finds no
                    ' service on this port is treated like "not found" rather than an error.
                    If serverConnection.Services.ContainsKey(Port) Then
                        tsService = serverConnection.Services(Port)
                        cacheSlots = tsService.Slots
                        cacheStatus = tsService.Status
                        ' The server's virtualserver_id setting becomes the unique id.
                        uniqueId = tsService.GetSetting("virtualserver_id")

                        ' Converts the enum to its integer so the cache string can be parsed back
                        ' with CInt.
                        Dim statusValue As Integer = cacheStatus
                        Cache.StoreToCache(teamSpeakServiceCacheKey, $"{cacheSlots}|{statusValue}|{uniqueId}")

                        ' Backfills the stored slot count only while it is still 0, so a
                        ' deliberately saved value is not overwritten.
                        If SavedSlots = 0 Then SaveSingleColumn("intSavedSlots", cacheSlots)
                    Else
                        ' Missing service: the fields are zeroed and the cache entry is removed so
                        ' other instances do not read stale data.
                        cacheSlots = 0
                        cacheStatus = Interfaces.Server.ServiceStatus.Unknown
                        uniqueId = String.Empty
                        Cache.DeleteValueFromCache(teamSpeakServiceCacheKey)
                    End If
                Else
                    ' A failed login also drops the connection object so the next call logs in
                    ' again.
                    cacheSlots = 0
                    cacheStatus = Interfaces.Server.ServiceStatus.Unknown
                    uniqueId = String.Empty
                    serverConnection = Nothing
                    Cache.DeleteValueFromCache(teamSpeakServiceCacheKey)
                End If
            Catch ex As Exception
                LogManager.WriteError(ex)
                cacheSlots = 0
                cacheStatus = Interfaces.Server.ServiceStatus.Unknown
                uniqueId = String.Empty
                Cache.DeleteValueFromCache(teamSpeakServiceCacheKey)
            Finally
                ' Callers pass False when they still need tsService's live connection, as Start,
                ' Stop and Restart do before acting.
                If closeConnection AndAlso serverConnection IsNot Nothing Then
                    serverConnection.Disconnect()
                    serverConnection = Nothing
                End If
            End Try

            ' Persists a changed unique id to the column and the row. Empty values from failures
            ' are skipped so a known id is not blanked.
            If Not String.IsNullOrEmpty(uniqueId) AndAlso (SavedUniqueIdentifier <> uniqueId) Then
                SaveSingleColumn("strSavedUniqueIdentifier", uniqueId)
                SavedUniqueIdentifier = uniqueId
            End If
        End Sub

        ''' <summary>
        ''' Starts the server
        ''' </summary>
        ''' <remarks></remarks>
        Public Function Start() As Boolean
            ' Refreshes with the connection kept open so tsService is available. The suspension
            ' check comes after that refresh, and the final refresh closes the connection only on
            ' success.
            GetSlotsStatusAndUniqueId(False, False)
            If (BillingStatus = BillingStatus.Suspended) Or (Not Enabled) Then _
                Throw New Exception(Resources.Objects.Service.Message_ServiceIsSuspended)

            If tsService.Start() Then
                GetSlotsStatusAndUniqueId(False, True)
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Stops the TeamSpeak services
        ''' </summary>
        ''' <returns>Status of service</returns>
        Public Function [Stop]() As Boolean
            ' Unlike Start and Restart, this has no suspension check, so suspended or disabled
            ' services can still be stopped.
            GetSlotsStatusAndUniqueId(False, False)
            If tsService.Stop() Then
                GetSlotsStatusAndUniqueId(False, True)
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Restarts the the TeamSpeak service
        ''' </summary>
        ''' <returns>Status of service</returns>
        Public Function Restart() As Boolean
            ' Follows the same sequence as Start: open refresh, suspension check, action, then
            ' closing refresh.
            GetSlotsStatusAndUniqueId(False, False)
            If (BillingStatus = BillingStatus.Suspended) Or (Not Enabled) Then _
                Throw New Exception(Resources.Objects.Service.Message_ServiceIsSuspended)

            If tsService.Restart() Then
                GetSlotsStatusAndUniqueId(False, True)
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Suspends the service
        ''' </summary>
        <Obsolete("Use Suspend(Boolean, Boolean)")>
        Public Sub Suspend()
            ' Neither changes the billing status nor marks the suspension as package-driven.
            Suspend(False, False)
        End Sub

        ''' <summary>
        ''' Suspends the service
        ''' </summary>
        ''' <param name="updateBillingStatus">If the billing status of the service should be set to canceled</param>
        Public Sub Suspend(ByVal updateBillingStatus As Boolean, ByVal fromPackageSuspend As Boolean)

            ' Uses its own connection rather than the shared field. If the login fails, nothing is
            ' changed or saved and no error is raised.
            Dim connection As New TeamSpeakServerConnection()
            Dim errorMessage As String = String.Empty
            If connection.SuperAdminLogin(serverIp, TelnetPort, SuperAdminLogin, SuperAdminPassword, errorMessage) Then
                Try

                    Dim service As New SolneZa.GameHosting.SDK.TeamSpeak.TeamSpeakService(connection, Port)
                    ' Version 2 servers are only stopped. Version 3 servers are started if needed
                    ' so their name can be read and replaced before stopping. Other versions throw
                    ' after Finally disconnects, and the object is then not saved.
                    Select Case connection.TeamspeakVersion
                        Case 2
                            If service.Status = Interfaces.Server.ServiceStatus.Running Then
                                service.Stop()
                            End If
                        Case 3
                            If service.Status <> Interfaces.Server.ServiceStatus.Running Then
                                service.Start()
                            End If

                            ' Keeps the original name when the service is already suspended and a
                            ' name is stored, so suspending twice does not overwrite it with the
                            ' placeholder.
                            If BillingStatus <> BillingStatus.Suspended Or CustomFields("TeamSpeak_SerNickVirtualServerName") Is Nothing Then
                                CustomFields("TeamSpeak_SerNickVirtualServerName") = service.GetSetting("virtualserver_name")
                            End If

                            service.SetSetting("virtualserver_name", "_NS")
                            service.Stop()
                        Case Else
                            Throw New NotImplementedException(String.Format("TeamSpeak {0} Not Implemented", connection.TeamspeakVersion))
                    End Select
                Finally
                    connection.Disconnect()
                End Try

                ' Records that the suspension came from the package so the flag can be cleared on
                ' a package-driven unsuspend.
                If fromPackageSuspend Then _
                    CustomFields("TeamSpeak_SuspendedFromPackageSuspend") = True

                If updateBillingStatus Then BillingStatus = BillingStatus.Suspended
                ' Disabling makes Status report Stopped and blocks Start and Restart until
                ' Unsuspend re-enables the service.
                Enabled = False
                Save()
            End If

        End Sub

        ''' <summary>
        ''' Unsuspends the service
        ''' </summary>
        <Obsolete("Use Unsuspend(Boolean, Boolean)")>
        Public Sub Unsuspend()
            Unsuspend(False, False)
        End Sub

        ''' <summary>
        ''' Unsuspends the service
        ''' </summary>
        ''' <param name="updateBillingStatus">If the billing status of the service should be set to active</param>
        Public Sub Unsuspend(ByVal updateBillingStatus As Boolean, fromPackageUnsuspend As Boolean)
            ' A found package that is not Active blocks unsuspending. Only an admin in a web
            ' request may override this, and outside the web the exception is always thrown. A
            ' package row that cannot be found skips the check.
            If UserPackageId > 0 Then
                Dim userPackage As New UserPackage
                userPackage.UserPackageId = UserPackageId
                If userPackage.Find() AndAlso userPackage.Status <> PackageStatus.Active Then
                    If Not Utility.IsWebEnvironment() OrElse Session.GetCurrentUser().UserType <> UserType.Admin Then
                        Throw New Exception("Package is suspended and cannot be unsuspended.")
                    End If
                End If
            End If

            ' Has the same connection handling as Suspend: a failed login silently leaves the
            ' service suspended and unsaved.
            Dim connection As New TeamSpeakServerConnection()
            Dim errorMessage As String = String.Empty
            If connection.SuperAdminLogin(serverIp, TelnetPort, SuperAdminLogin, SuperAdminPassword, errorMessage) Then
                Try
                    Dim service As New SolneZa.GameHosting.SDK.TeamSpeak.TeamSpeakService(connection, Port)
                    Select Case connection.TeamspeakVersion
                        Case 2
                            If service.Status = Interfaces.Server.ServiceStatus.Running Then
                                service.Start()
                            End If
                        ' Version 3 is started if needed, and then the name stored at suspension
                        ' is restored. A fixed default name is used when none was stored.
                        Case 3
                            If service.Status <> Interfaces.Server.ServiceStatus.Running Then
                                service.Start()
                            End If

                            If CustomFields("TeamSpeak_SerNickVirtualServerName") Is Nothing Then
                                service.SetSetting("virtualserver_name", "Team Speak 3 Server")
                            Else
                                service.SetSetting("virtualserver_name", CStr(CustomFields("TeamSpeak_SerNickVirtualServerName")))
                            End If
                        Case Else
                            Throw New NotImplementedException(String.Format("TeamSpeak {0} Not Implemented", connection.TeamspeakVersion))
                    End Select
                Finally
                    connection.Disconnect()
                End Try

                If fromPackageUnsuspend Then _
                    CustomFields("TeamSpeak_SuspendedFromPackageSuspend") = False

                ' Sets Active only when asked, but always re-enables and saves so the change
                ' persists.
                If updateBillingStatus Then BillingStatus = BillingStatus.Active
                Enabled = True
                Save()
            End If
        End Sub

        ''' <summary>
        ''' Returns an admin token for this service
        ''' </summary>
        ''' <returns>Admin token from teamspeak</returns>
        Public Function GetTeamspeak3AdminToken() As String
            ' Tracks whether this call opened the connection, so Finally closes only its own
            ' connection and leaves a shared one open.
            Dim isNewServerConnection As Boolean = False
            Dim service As SolneZa.GameHosting.SDK.TeamSpeak.TeamSpeakService = Nothing
            Try
                Dim errorMessage As String = String.Empty
                Dim connected As Boolean
                If Me.serverConnection Is Nothing Then
                    Me.serverConnection = New TeamSpeakServerConnection()
                    connected = Me.serverConnection.SuperAdminLogin(Me.serverIp, TelnetPort, SuperAdminLogin, SuperAdminPassword, errorMessage)
                    isNewServerConnection = True
                Else
                    connected = True
                    isNewServerConnection = False
                End If

                If connected Then
                    If Me.serverConnection.Services.ContainsKey(Port) Then
                        service = Me.serverConnection.Services(Port)

                        Dim serverGroupMatch As TeamSpeakServerGroup = Nothing
                        ' The loop does not stop at the first match, so if several groups are
                        ' named "Server Admin" the last one enumerated is used.
                        For Each rank In service.ServerGroups
                            If rank.Value.Name = "Server Admin" Then
                                serverGroupMatch = rank.Value
                            End If
                        Next

                        If serverGroupMatch Is Nothing Then
                            ' Returns a message text rather than a token when the group is
                            ' missing, so a non-empty result is not always a token.
                            Return Resources.TeamSpeak.Message_CouldNotFindServerGroupFormat("Server Admin")
                        Else
                            ' Reuses the first existing server-group token for that group before
                            ' creating a new one.
                            For Each tokens In service.Tokens
                                If tokens.Value.TokenType = TeamSpeakTokenType.ServerGroup And tokens.Value.GroupId = serverGroupMatch.Id Then
                                    Return tokens.Value.Token
                                End If
                            Next

                            ' Creates and saves a new server-group token with channel 0. The
                            ' Return still passes through Finally, which disconnects a connection
                            ' opened here.
                            Dim newToken As New TeamSpeakToken(service)
                            newToken.TokenType = TeamSpeakTokenType.ServerGroup
                            newToken.GroupId = serverGroupMatch.Id
                            newToken.ChannelId = 0
                            newToken.Description = Resources.TeamSpeak.Message_AutomaticallyGeneratedToken
                            newToken.Save()
                            Return newToken.Token
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Errors are logged, the cached slots and status are reset, and an empty string is
                ' returned.
                LogManager.WriteError(ex)
                cacheSlots = 0
                cacheStatus = Interfaces.Server.ServiceStatus.Unknown
            Finally
                service = Nothing
                If isNewServerConnection And Not Me.serverConnection Is Nothing Then
                    Me.serverConnection.Disconnect()
                    Me.serverConnection = Nothing
                End If
            End Try

            Return String.Empty
        End Function

        ''' <summary>
        '''<para> Sets the selected TeamSpeak service
        ''' </para>
        ''' </summary>
        ''' <param name="tsservice">The TeamSpeak service.</param>
        Public Shared Sub SetSelectedTeamSpeakService(ByVal tsservice As TeamSpeakService)
            ' The selection lives in per-request page variables and is skipped when those are
            ' unavailable.
            Dim pageVariables As Hashtable = Utility.PageLoadVariables
            If Not pageVariables Is Nothing Then _
                pageVariables.Item("cp_selectedTeamSpeakService") = tsservice
        End Sub

        ''' <summary>
        '''<para> Gets the selected TeamSpeak service from the query string.
        ''' </para>
        ''' </summary>
        Public Shared Function GetSelectedTeamSpeakService() As TeamSpeakService
            ' A cached selection is returned as is. Otherwise ts3_tsid and sintPort from the query
            ' string load the service, and non-numeric values or a missing row throw. Nothing is
            ' returned when either parameter is absent.
            Dim pageVariables As Hashtable = Utility.PageLoadVariables
            Dim rv As TeamSpeakService
            If pageVariables.Item("cp_selectedTeamSpeakService") Is Nothing Then
                Dim rvTeamSpeakServerId As String = HttpContext.Current.Request.QueryString("ts3_tsid")
                Dim rvPort As String = HttpContext.Current.Request.QueryString("sintPort")
                If Not rvTeamSpeakServerId Is Nothing AndAlso Not rvPort Is Nothing Then
                    rv = New TeamSpeakService(CInt(rvTeamSpeakServerId), CInt(rvPort))
                    pageVariables.Item("cp_selectedTeamSpeakService") = rv
                    ' When no user is selected, the selected user becomes the current session user
                    ' if they own the service. Otherwise the owner is loaded with the security
                    ' check temporarily off.
                    If User.GetSelectedUser() Is Nothing Then ' Set the selected user for security reasons.
                        If Session.IsAuthenticated() AndAlso rv.UserId = Session.GetCurrentUser().UserId Then
                            pageVariables.Item("cp_selectedUser") = Session.GetCurrentUser()
                        Else
                            Dim userLookup As Boolean = GlobalSkipSecurityCheck
                            Try
                                GlobalSkipSecurityCheck = True
                                pageVariables.Item("cp_selectedUser") = _
                                    New User(rv.UserId)
                            Finally
                                GlobalSkipSecurityCheck = userLookup
                            End Try
                        End If
                    End If
                    ' The selected server is replaced when it is missing or belongs to a different
                    ' TeamSpeak id, so the service and server selections agree.
                    If pageVariables.Item("cp_selectedTeamSpeakServer") Is Nothing OrElse _
                        TeamSpeakServer.GetSelectedTeamSpeakServer().TeamSpeakId <> rv.TeamSpeakId Then
                        ' Set the selected TeamSpeak server for security reasons.
                        pageVariables.Item("cp_selectedTeamSpeakServer") = _
                            New TeamSpeakServer(rv.TeamSpeakId)
                    End If
                    Return rv
                Else
                    Return Nothing
                End If
            Else
                Return CType(pageVariables.Item("cp_selectedTeamSpeakService"), TeamSpeakService)
            End If
        End Function

        ''' <summary>
        ''' The flag is read by PreDelete to decide whether the virtual server itself is deleted
        ''' along with the row.
        ''' </summary>
        Public Overloads Function Delete(deleteFromTS As Boolean) As Boolean
            deleteFromTeamSpeak = deleteFromTS
            MyBase.Delete()
        End Function

        ''' <summary>
        ''' The base class loads the row first. Then, in a web request, a sub-admin with owner id 2
        ''' lacking permission 10 may load only their own services.
        ''' </summary>
        Protected Overrides Sub PostFind()
            MyBase.PostFind()

            If Utility.IsWebEnvironment() Then
                Dim currentUser As User = Session.GetCurrentUser()
                If currentUser.UserType = UserType.SubAdmin AndAlso currentUser.OwnerId = 2 AndAlso
                Not SecurityManager.CurrentUserHasPermission("Game Control Panel", 10) AndAlso
                Not Me.UserId = currentUser.UserId Then _
                    Throw New SolneZa.SDK.Security.SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
            End If

            ' Each joined value is copied only if its column exists, so rows loaded without the
            ' join leave the field defaults in place.
            If ObjectData.Columns.Contains("strConnectionIP") Then _
                serverIp = GetStringValue("strConnectionIP")

            If ObjectData.Columns.Contains("strName") Then _
                gameConfigServerName = GetStringValue("strName")

            If ObjectData.Columns.Contains("Version") Then _
                _serverVersion = GetIntegerValue("Version")

            If ObjectData.Columns.Contains("strSuperAdminLogin") Then _
                _superAdminLogin = GetStringValue("strSuperAdminLogin")

            If ObjectData.Columns.Contains("strSuperAdminPassword") Then _
                _superAdminPassword = GetStringValue("strSuperAdminPassword")

            If ObjectData.Columns.Contains("blnResolveIP") Then _
                resolveIP = GetIntegerValue("blnResolveIP", 1).Equals(1)

            If ObjectData.Columns.Contains("intTelnetPort") Then _
                _telnetPort = GetIntegerValue("intTelnetPort")

            If ObjectData.Columns.Contains("intWebPort") Then _
                _webPort = GetIntegerValue("intWebPort")

            ' packageBillingType takes the value of the column aliased SavedSlots.
            If ObjectData.Columns.Contains("SavedSlots") Then _
                packageBillingType = GetIntegerValue("SavedSlots")

            If ObjectData.Columns.Contains("strIPAddress") Then _
                serverConnectionIP = GetStringValue("strIPAddress")

            ' Records the loaded slot count for PreSave's change detection.
            assignedSlots = SavedSlots

        End Sub

        ''' <summary>
        ''' A failed login or a failed server-side delete throws and stops the deletion. A port with
        ''' no service on the server is skipped, and only the database cleanup runs.
        ''' </summary>
        Protected Overrides Function PreDelete() As Boolean
            Try
                If deleteFromTeamSpeak And Not String.IsNullOrEmpty(serverIp) Then
                    serverConnection = New TeamSpeakServerConnection()
                    Dim errorMessage As String = String.Empty

                    If Not serverConnection.SuperAdminLogin(serverIp, TelnetPort, SuperAdminLogin, SuperAdminPassword, errorMessage) Then
                        Throw New Exception(Resources.Objects.TeamSpeakService.Message_CouldNotConnectFormat(serverIp, TelnetPort, errorMessage))
                    End If

                    If serverConnection.Services.ContainsKey(Port) Then
                        tsService = serverConnection.Services(Port)
                        If Not tsService.Delete() Then
                            Throw New Exception(Resources.Objects.TeamSpeakService.Message_CouldNotDeleteServiceFormat(serverIp, Port))
                        End If
                    End If
                End If

                'Delete all scheduled tasks for this TeamSpeakService
                RecurringTask.GetRecurringTasksForSource(MyBase.GetType().ToString(), CStr(Port)).DeleteAll()
                ' Scheduled tasks and recurring tasks are matched by this object's runtime type
                ' name plus the port.
                SolneZa.TaskScheduler.SDK.Objects.Task.GetTasksForSource(MyBase.GetType().ToString(), CStr(Port)).DeleteAll()

                'Delete all snapshots for this TeamSpeakService
                TeamSpeakServiceSnapShot.GetSnapShots(TeamSpeakId, Port).DeleteAll()

                ' Finally disconnects and clears the shared connection whether the deletion
                ' succeeds or throws.
                Return MyBase.PreDelete()
            Finally
                If serverConnection IsNot Nothing Then
                    serverConnection.Disconnect()
                    serverConnection = Nothing
                End If
            End Try
        End Function

        ''' <summary>
        ''' Gets the permission for the current user
        ''' </summary>
        ''' <param name="permissionKey">TeamSpeak service permission key</param>
        ''' <returns>Returns the permission for the current user or specifed one</returns>
        Public Function GetPermission(permissionKey As String) As TeamSpeakServicePermission
            ' A user id of 0 means "the current web user" in the overload.
            Return GetPermission(permissionKey, 0)
        End Function

        ''' <summary>
        ''' Gets the permission for the current user
        ''' </summary>
        ''' <param name="permissionKey">TeamSpeak service permission key</param>
        ''' <param name="userId">User ID to filter permissions to</param>
        ''' <returns>Returns the permission for the current user or specifed one</returns>
        Public Function GetPermission(permissionKey As String, userId As Integer) As TeamSpeakServicePermission
            Dim permission As TeamSpeakServicePermission = Nothing
            ' Loads every permission for this service and then picks one by key and user.
            Dim permissions As ObjectList = TeamSpeakServicePermission.GetTeamSpeakServicePermissions(TeamSpeakId, Port)

            Dim userIdToFilterTo = userId
            ' Outside the web, a user id of 0 performs no lookup and falls through to a new
            ' permission with user id 0.
            If userId = 0 And Utility.IsWebEnvironment() Then
                userIdToFilterTo = Session.GetCurrentUser().UserId
                permission = CType(permissions.FindByKey(Me.TeamSpeakId, Me.Port, userIdToFilterTo, permissionKey), TeamSpeakServicePermission)
            End If

            If userId > 0 Then
                permission = CType(permissions.FindByKey(Me.TeamSpeakId, Me.Port, userId, permissionKey), TeamSpeakServicePermission)
            End If

            ' When no stored permission matches, builds an unsaved permission for this key, user
            ' and service and calls CurrentUserHasPermission on it.
            If permission Is Nothing Then
                permission = New TeamSpeakServicePermission
                permission.PermissionKey = permissionKey
                permission.UserId = userIdToFilterTo
                permission.TeamspeakId = Me.TeamSpeakId
                permission.Port = Me.Port
                permission.CurrentUserHasPermission()
            End If

            Return permission
        End Function
#End Region

    End Class

End Namespace
