Imports SolneZa.GameHosting.SDK.Resources
Imports SolneZa.GameHosting.SDK.TeamSpeak
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

Namespace Objects
''' <summary>
''' This object manages the loading and saving of TeamSpeak Servers
''' </summary>
Public Class TeamSpeakServer : Inherits ObjectBase

#Region "Constructor"

	''' <summary>
	''' Creates a new instance of this object to manage the specified TeamSpeak Server.
	''' </summary>
	Public Sub New()

		TableName = "TCA_GH_TeamSpeakServers"
		' Split() with no argument splits on white space, so the only key is "TS_Id".
		KeyColumns = "TS_Id".Split()
		' -1 marks an unsaved server; ValidateKeys rejects any id of 0 or less before Find runs.
		SetValue("TS_Id", -1)
		SetValue("UserId", 0)
		DefaultSortColumn = "BaseHostname"
		SelectTables.Add("TCA_GH_TeamSpeakServers")
		SelectTables.Add("TCA_DataCenters")
		' Joins each server to its datacenter row so that DC_Name comes back as DatacenterName
		' without a second query.
		SelectWhere.Add("DatacenterId", ColumnOperator.TableEqual, "DC_Id")
		SelectColumns.Add("*")
		' These computed columns exist only in loaded rows. PreSave removes them before writing,
		' and their values are cached in backing fields first.
		SelectColumns.Add("Slots", SqlFunction.Sum, "NumberOfSlots")
		SelectColumns.Add("TS_Id", SqlFunction.Count, "NumberOfServices")
		SelectColumns.Add("DC_Name", SqlFunction.None, "DatacenterName")
		RowStatus = RowStatus.[New]
		ExcludeReplaceProperties = "TS_Id,NumberOfSlots,NumberOfServices,DatacenterName".Split(","c)
	End Sub

	''' <summary>
	''' Creates a new instance of this object to manage the specified TeamSpeak Server.
	''' </summary>
	''' <param name="teamSpeakId">Id of TeamSpeak Server to load information for.</param>
	Public Sub New(teamSpeakId As Integer)

		Me.New() : SetValue("TS_Id", teamSpeakId)
		' A missing row throws with the resource message rather than returning an empty server.
		ValidateKeys() : If Not Find() Then Throw New Exception(String.Format(Resources.Objects.TeamSpeakServer.Message_NotFound, teamSpeakId))
	End Sub

#End Region

#Region "Properties"

	''' <summary>
	''' TeamSpeak Server System Id.
	''' </summary>
	''' <value>Integer TeamSpeak system Id.</value>
	''' <returns>Integer TeamSpeak system Id.</returns>
	Public Property TeamSpeakId() As Integer
		Get
			Return GetIntegerValue("TS_Id")
		End Get
		Set(ByVal value As Integer)
			SetValue("TS_Id", value)
		End Set
	End Property

	''' <summary>
	''' The ServiceId of the Service this TeamSpeak Server is running on.
	''' </summary>
	''' <value>Integer ServiceId or 0 if the TeamSpeakServer is not tied to a specific service.</value>
	''' <returns>Integer ServiceId or 0 if the TeamSpeakServer is not tied to a specific service.</returns>
	Public Property ServiceId As Integer
		Get
			' Reads 0 when no value is stored, which means the server is not tied to a service;
			' the setter rejects negative values.
			Return GetIntegerValue("ServiceId", 0)
		End Get
		Set(value As Integer)
			If value < 0 Then Throw New ArgumentOutOfRangeException("ServiceId")
			SetValue("ServiceId", value)
		End Set
	End Property

	''' <summary>
	''' Id of Datacenter where the TeamSpeak Server is located.
	''' </summary>
	''' <value>Integer Datacenter Id.</value>
	''' <returns>Integer Datacenter Id.</returns>
	Public Property DatacenterId() As Integer
		Get
			Return GetIntegerValue("DatacenterId")
		End Get
		Set(value As Integer)
			' Must be 1 or more. Rows are joined to a datacenter by this id, so an id with no
			' matching datacenter row drops out of the joined select.
			If (value < 1) Then Throw New ArgumentOutOfRangeException("DatacenterId")
			SetValue("DatacenterId", value)
		End Set
	End Property

	''' <summary>
	''' The client account Id that owns Game Server.
	''' </summary>
	''' <value>Integer client account Id.</value>
	''' <returns>Integer client account Id.</returns>
	Public Property OwnerId() As Integer
		Get
			Return GetIntegerValue("UserId")
		End Get
		Set(value As Integer)
			SetValue("UserId", value)
		End Set
	End Property

	''' <summary>
	''' The owner's client account username.
	''' </summary>
	''' <returns>String client account username.</returns>
	Public ReadOnly Property OwnerIdFriendlyName As String
		Get
			Return User.GetUserName(OwnerId)
		End Get
	End Property

	''' <summary>
	''' The unique name given to the service,
	''' </summary>
	''' <value>The string name of the Service</value>
	''' <returns>The string name of the Service</returns>
	Public Property Name() As String
		Get
			' Falls back to Hostname when BaseName is empty, so the name is blank only if the
			' hostname is also blank.
			Return If(String.IsNullOrEmpty(GetStringValue("BaseName")), Hostname, GetStringValue("BaseName"))
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException("BaseName")
			SetValue("BaseName", value)
		End Set
	End Property

	''' <summary>
	''' The unique name given to the service,
	''' </summary>
	''' <value>The string name of the Service</value>
	''' <returns>The string name of the Service</returns>
	Public ReadOnly Property NameWithVersion() As String
		Get
			' For example, Version 3 and Name "alpha" give "v3-alpha".
			Return $"v{Version}-{Name}"
		End Get
	End Property
	''' <summary>
	''' The Version of the Server
	''' </summary>
	''' <value>The enumeration version of the server</value>
	''' <returns>The enumeration version of the server</returns>
	Public Property Version() As Integer
		Get
			' Rows with no stored Version read as 2.
			Return GetIntegerValue("Version", 2)
		End Get
		Set(value As Integer)
			SetValue("Version", value)
		End Set
	End Property

	''' <summary>
	''' The unique hostname given to the service,
	''' </summary>
	''' <value>The string hostname of the Service</value>
	''' <returns>The string hostname of the Service</returns>
	Public Property Hostname() As String
		Get
			Return GetStringValue("BaseHostname")
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException("BaseHostname")
			SetValue("BaseHostname", value)
		End Set
	End Property

	''' <summary>
	''' The unique StartPort of the TeamSpeakServer,
	''' </summary>
	''' <value>The integer StartPort of the TeamSpeakServer</value>
	''' <returns>The integer StartPort of the TeamSpeakServer</returns>
	Public Property TelnetPort() As Integer
		Get
			Return GetIntegerValue("TSTelnetPort")
		End Get
		Set(value As Integer)
			' Negative ports are rejected, and 0 is accepted.
			If value < 0 Then Throw New ArgumentNullException("TSTelnetPort")
			SetValue("TSTelnetPort", value)
		End Set
	End Property

	''' <summary>
	''' The unique WebPort of the TeamSpeakServer,
	''' </summary>
	''' <value>The integer WebPort of the TeamSpeakServer</value>
	''' <returns>The integer WebPort of the TeamSpeakServer</returns>
	Public Property WebPort() As Integer
		Get
			Return GetIntegerValue("TSWebPort")
		End Get
		Set(value As Integer)
			If value < 0 Then Throw New ArgumentNullException("TSWebPort")
			SetValue("TSWebPort", value)
		End Set
	End Property

	''' <summary>
	''' The unique StartPort of the TeamSpeakServer,
	''' </summary>
	''' <value>The integer StartPort of the TeamSpeakServer</value>
	''' <returns>The integer StartPort of the TeamSpeakServer</returns>
	Public Property StartPort() As Integer
		Get
			Return GetIntegerValue("BaseStartPort")
		End Get
		Set(value As Integer)
			If value < 0 Then Throw New ArgumentNullException("BaseStartPort")
			SetValue("BaseStartPort", value)
		End Set
	End Property

	''' <summary>
	''' The unique SuperAdminLogin of the TeamSpeakServer,
	''' </summary>
	''' <value>The string SuperAdminLogin of the TeamSpeakServer</value>
	''' <returns>The string SuperAdminLogin of the TeamSpeakServer</returns>
	Public Property SuperAdminLogin() As String
		Get
			Return GetStringValue("TSSuperAdminLogin")
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException("TSSuperAdminLogin")
			SetValue("TSSuperAdminLogin", value)
		End Set
	End Property

	''' <summary>
	''' The unique SuperAdminPassword of the TeamSpeakServer,
	''' </summary>
	''' <value>The string SuperAdminPassword of the TeamSpeakServer</value>
	''' <returns>The string SuperAdminPassword of the TeamSpeakServer</returns>
	Public Property SuperAdminPassword() As String
		Get
			Return GetStringValue("TSSuperAdminPassword")
		End Get
		Set(value As String)
			If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException("TSSuperAdminPassword")
			SetValue("TSSuperAdminPassword", value)
		End Set
	End Property

	''' <summary>
	''' The Web WebPostPostUrl
	''' </summary>
	Public Property WebPostPostUrl() As String
		Get
			Return GetStringValue("TSWebPostPostUrl")
		End Get
		Set(value As String)
			' Nothing is stored as an empty string, so this setter never writes a null.
			If value Is Nothing Then value = String.Empty
			SetValue("TSWebPostPostUrl", value)
		End Set
	End Property

	''' <summary>
	''' The Web WebPostLinkUrl
	''' </summary>
	Public Property WebPostLinkUrl() As String
		Get
			Return GetStringValue("TSWebPostLinkUrl")
		End Get
		Set(value As String)
			If value Is Nothing Then value = String.Empty
			SetValue("TSWebPostLinkUrl", value)
		End Set
	End Property

	''' <summary>
	''' The Welcome Message
	''' </summary>
	Public Property WelcomeMessage() As String
		Get
			Return GetStringValue("TSWelcomeMessage")
		End Get
		Set(value As String)
			If value Is Nothing Then value = String.Empty
			SetValue("TSWelcomeMessage", value)
		End Set
	End Property

	''' <summary>
	''' Determines whether the TeamSpeak server is enabled.
	''' </summary>
	Public Property Enabled() As Boolean
		Get
			Return GetIntegerValue("Enabled").Equals(1)
		End Get
		Set(value As Boolean)
			SetValue("Enabled", IIf(value, 1, 0))
		End Set
	End Property

	''' <summary>
	''' Determines whether the reseller's hostname is resolved.
	''' </summary>
	Public Property ResolveResellerHostname() As Boolean
		Get
			Return GetIntegerValue("ResolveResellerHostname").Equals(1)
		End Get
		Set(value As Boolean)
			SetValue("ResolveResellerHostname", IIf(value, 1, 0))
		End Set
	End Property

	''' <summary>
	''' Enumerator that represents the available game server codecs.
	''' </summary>
	Public Property Codecs As TeamSpeakCodecs
		Get
			Return CType(GetIntegerValue("TSCodecs"), TeamSpeakCodecs)
		End Get
		Set(value As TeamSpeakCodecs)
			' Stored as the enum's integer value; the getter casts it back without checking that
			' the value is defined.
			Dim tmpValue As Integer = value
			SetValue("TSCodecs", tmpValue)
		End Set
	End Property

	''' <summary>
	''' Maximum Bytes user upload allocated
	''' </summary>
	Public Property UploadQuota As UInt64
		Get
			' Stored as text so that the full UInt64 range round-trips. An empty value reads as
			' UInt64.MaxValue, and non-numeric text makes CULng throw. For example, "1048576"
			' reads as 1048576 bytes.
			Return If(String.IsNullOrEmpty(GetStringValue("TSUploadQuota")), UInt64.MaxValue, CULng(GetStringValue("TSUploadQuota")))
		End Get
		Set(value As UInt64)
			SetValue("TSUploadQuota", CStr(value))
		End Set
	End Property

	''' <summary>
	''' Maximum Bytes user download allocated
	''' </summary>
	Public Property DownloadQuota As UInt64
		Get
			Return If(String.IsNullOrEmpty(GetStringValue("TSDownloadQuota")), UInt64.MaxValue, CULng(GetStringValue("TSDownloadQuota")))
		End Get
		Set(value As UInt64)
			SetValue("TSDownloadQuota", CStr(value))
		End Set
	End Property

	''' <summary>
	''' The unique LastServiceCreationUtc of the TeamSpeakServer,
	''' </summary>
	''' <value>The date and time of the last service creation (UTC) on this server</value>
	Public Property LastServiceCreationUtc As DateTime
		Get
			' Kept in module settings rather than a row column; it reads 1 January 1900 until a
			' value is first written.
			Return CType(ModuleSettings.GetValue("LastServiceCreationUtc", New DateTime(1900, 1, 1)), DateTime)
		End Get
		Set(value As DateTime)
			' ToUniversalTime treats an Unspecified kind as local time, so only values that are
			' already UTC are kept unchanged.
			If value.Kind <> DateTimeKind.Utc Then value = value.ToUniversalTime()
			ModuleSettings.SetValue("LastServiceCreationUtc", value)
			' Persisted immediately, independent of saving the server row.
			SaveModuleSettings("a75a8cf3-bb63-4e1c-0000-000000000002", ModuleSettings)
		End Set
	End Property

	''' <summary>
	''' The total number of slots provided by the TeamSpeak server.  This value won't be available when saving any changes.
	''' </summary>
	Public ReadOnly Property NumberOfSlots() As Long
		Get
			' -1 means not yet read. The value is cached on first read so it outlasts PreSave
			' removing the column; with no column and no cache it returns -1.
			If ObjectData.Columns.Contains("NumberOfSlots") And _numberOfSlots = -1 Then _numberOfSlots = GetLongValue("NumberOfSlots") 'Save value in memory.
			Return _numberOfSlots
		End Get
	End Property

	''' <summary>
	''' The total number of services on the TeamSpeak server.  This value won't be available when saving any changes.
	''' </summary>
	Public ReadOnly Property NumberOfServices() As Long
		Get
			If ObjectData.Columns.Contains("NumberOfServices") And _numberOfServices = -1 Then _numberOfServices = GetLongValue("NumberOfServices") 'Save value in memory.
			Return _numberOfServices
		End Get
	End Property

	''' <summary>
	''' The name of the TeamSpeak server's datacenter.
	''' </summary>
	Public ReadOnly Property DatacenterName() As String
		Get
			' Cached on first read; PostFind and PreSave also fill it, so the value outlasts
			' removal of the column.
			If _datacenterName Is Nothing Then _datacenterName = GetStringValue("DatacenterName") 'Save value in memory.
			Return _datacenterName
		End Get
	End Property

	''' <summary>
	''' Enables snapshot feature
	''' </summary>
	Public Property EnableSnapShots() As Boolean
		Get
			Return GetIntegerValue("EnableSnapShots").Equals(1)
		End Get
		Set(value As Boolean)
			SetValue("EnableSnapShots", IIf(value, 1, 0))
		End Set
	End Property


	''' <summary>
	''' Maxmium number of snapshots
	''' </summary>
	Public Property MaxSnapShots() As Integer
		Get
			Return GetIntegerValue("MaxSnapShots")
		End Get
		Set(value As Integer)
			SetValue("MaxSnapShots", value)
		End Set
	End Property


	''' <summary>
	''' Backing variable for NumberOfSlots
	''' </summary>
	Private _numberOfSlots As Long = -1

	''' <summary>
	''' Backing variable for NumberOfServices
	''' </summary>
	Private _numberOfServices As Long = -1

	''' <summary>
	''' Backing variable for DatacenterName.
	''' </summary>
	Private _datacenterName As String = Nothing

	Private _teamSpeakServerModuleSettings As SolneZa.SDK.Database.XmlField

	Private Function ModuleSettings() As SolneZa.SDK.Database.XmlField
		' Loaded lazily, once per instance; LastServiceCreationUtc reads and writes through this
		' same object.
		If _teamSpeakServerModuleSettings Is Nothing Then _teamSpeakServerModuleSettings = GetModuleSettings("a75a8cf3-bb63-4e1c-0000-000000000002")
		Return _teamSpeakServerModuleSettings
	End Function

#End Region

#Region "Methods"

	''' <summary>
	''' GetTeamSpeakServers
	''' </summary>
	Public Shared Function GetTeamSpeakServers() As ObjectList
		Return GetTeamSpeakServers(0, String.Empty)
	End Function

	''' <summary>
	''' GetTeamSpeakServers
	''' </summary>
	''' <param name="userId">Get game servers for user.  Use 0 for all TeamSpeakServers.</param>
	Public Shared Function GetTeamSpeakServers(userId As Integer) As ObjectList
		Return GetTeamSpeakServers(userId, String.Empty)
	End Function

	''' <summary>
	''' GetTeamSpeakServers
	''' </summary>
	''' <param name="search">Searches search criteria.</param>
	Public Shared Function GetTeamSpeakServers(search As String) As ObjectList
		Return GetTeamSpeakServers(0, search)
	End Function

	''' <summary>
	''' GetTeamSpeakServers
	''' </summary>
	''' <param name="userId">Get game servers for user.  Use 0 for all TeamSpeakServers.</param>
	''' <param name="search">Searches search criteria.</param>
	Public Shared Function GetTeamSpeakServers(userId As Integer, search As String) As ObjectList

		Dim wl As New WhereList
		Dim ts As New TeamSpeakServer

		' The search terms are ORed, so a server matches if either its hostname or its owner
		' expression matches.
		wl.Operator = WhereOperator.Or

		If Not String.IsNullOrEmpty(search) Then

			'Defaults
			Dim dbm = ts.GetDatabaseManager
			' The owner match is an expression built from the database manager's concatenation
			' format and quote character, not a plain column name.
			Dim ownerClause = String.Format(dbm.StringAddFormat, String.Format("u.{0}", dbm.StringQuote), "16023425-0B4E-2011-354D-00BE75FE5F11")

			' A leading or trailing % from the caller is used as given; otherwise the term is
			' wrapped, so "eu" becomes "%eu%".
			If search.EndsWith("%") Or search.StartsWith("%") Then
				wl.Add("BaseHostname", ColumnOperator.Like, search)
				wl.Add(ownerClause, ColumnOperator.Like, search)
			Else
				wl.Add("BaseHostname", ColumnOperator.Like, String.Format("%{0}%", search))
				wl.Add(ownerClause, ColumnOperator.Like, String.Format("%{0}%", search))
			End If
		End If

		' For a positive userId, the owner condition and the search list are combined in one
		' WhereGroup; userId 0 or less applies no owner filter.
		If userId > 0 Then
			Dim wg As New WhereGroup
			Dim wl2 As New WhereList
			wl2.Add("UserId", userId)
			wg.Add(wl2)
			wg.Add(wl)
			Return ts.GetObjectList(wg)
		End If

		Return ts.GetObjectList(wl)
	End Function

	''' <summary>
	''' Gets the TeamSpeakServer object represented by the HTTP GET action in PageLoadVariable cache.
	''' </summary>
	''' <returns>TeamSpeakServer object represented by the HTTP GET action in PageLoadVariable cache.</returns>
	Public Shared Function GetSelectedTeamSpeakServer() As TeamSpeakServer

		Dim pageLoadVariables = SolneZa.SDK.Utility.PageLoadVariables

		If pageLoadVariables("SelectedTeamSpeakServer") Is Nothing Then

			' The first valid id is cached for the rest of the request. A missing or non-numeric
			' id returns Nothing without caching, and an unknown numeric id throws from the
			' constructor.
			Dim teamSpeakId = System.Web.HttpContext.Current.Request.QueryString("teamspeakid")
			If teamSpeakId IsNot Nothing AndAlso IsNumeric(teamSpeakId) Then
				pageLoadVariables("SelectedTeamSpeakServer") = New TeamSpeakServer(CType(teamSpeakId, Integer))
				Return CType(pageLoadVariables("SelectedTeamSpeakServer"), TeamSpeakServer)
			End If

			Return Nothing
		End If

		Return CType(pageLoadVariables("SelectedTeamSpeakServer"), TeamSpeakServer)
	End Function

	''' <summary>
	''' Validates set properties before filling a object with data.
	''' </summary>
	Protected Overrides Sub ValidateKeys()
		' Rejects the -1 default and any id of 0 or less before a lookup runs.
		If TeamSpeakId <= 0 Then Throw New ArgumentOutOfRangeException("TSId")
	End Sub

	''' <summary>
	''' DatacenterName needs to be retrieved from the datatable.  Initial values should be filled after a find.
	''' </summary>
	Protected Overrides Sub PostFind()

		'Load keys that are added via a join.
		_datacenterName = GetStringValue("DatacenterName")

	End Sub

	''' <summary>
	''' Core row save function. Removes columns that were added by joins and aggregates.
	''' </summary>
	Protected Overrides Function PreSave() As Boolean

		'Keep DatacenterName if this property was retrieved from the database.
		If ObjectData.Columns.Contains("DatacenterName") Then
			If String.IsNullOrEmpty(_datacenterName) Then _datacenterName = GetStringValue("DatacenterName") 'Save value in memory if the property is not set.
			ObjectData.Columns.Remove("DatacenterName") 'Remove column so update doesn't produce SQL error.
		End If

		' If the base declines the save, the function returns False, and DatacenterName has
		' already been removed either way.
		If MyBase.PreSave Then
			'Save and remove NumberOfSlots, then return true. (Not update-able column in the database.
			If ObjectData.Columns.Contains("NumberOfSlots") Then
				If _numberOfSlots = -1 Then _numberOfSlots = GetLongValue("NumberOfSlots") 'Save value in memory if the property is not set.
				ObjectData.Columns.Remove("NumberOfSlots") 'Remove column so update doesn't produce SQL error.
			End If

			'Save and remove NumberOfServices, then return true. (Not update-able column in the database.
			If ObjectData.Columns.Contains("NumberOfServices") Then
				If _numberOfServices = -1 Then _numberOfServices = GetLongValue("NumberOfServices") 'Save value in memory if the property is not set.
				ObjectData.Columns.Remove("NumberOfServices")
			End If

			Return True
		End If
	End Function

	''' <summary>
	''' PreDelete
	''' </summary>
	''' <returns>Boolean</returns>
	Protected Overrides Function PreDelete() As Boolean
		' Deletion is refused while any TeamSpeak service still uses this server; the check runs
		' before the base hook, so nothing is removed.
		If TeamSpeakService.GetTeamSpeakServicesByTeamSpeakServerId(TeamSpeakId).Count > 0 Then Throw New Exception(Resources.Objects.TeamSpeakServer.Message_DeleteErrorServicesExist)
		If MyBase.PreDelete Then
			' Port rows for this server are deleted only after the base PreDelete agrees.
			GetDatabaseManager.ExecuteNonQuery(String.Format("DELETE FROM TCA_GH_Ports WHERE TS_Id = {0}", TeamSpeakId))
			Return True
		End If
	End Function

	''' <summary>
	''' Search Hostnames for XXXXXXXX%
	''' </summary>
	''' <param name="nameSearch">Returns TeamSpeakServers that have a hostname matching this search criteria.</param>
	''' <returns>ObjectList of matching TeamSpeakServer objects.</returns>
	Public Shared Function GetTeamSpeakServersByHostname(nameSearch As String) As ObjectList
		Return GetTeamSpeakServersByHostname(0, nameSearch)
	End Function

	''' <summary>
	''' Search Hostnames for XXXXXXXX%
	''' </summary>
	''' <param name="userId">Returns TeamSpeakServers owned by a specific userId matching this search criteria.  Any value less than or equal to 0 will return servers for all users.</param>
	''' <param name="nameSearch">Returns TeamSpeakServers that have a hostname matching this search criteria.</param>
	''' <returns>ObjectList of matching TeamSpeakServer objects.</returns>
	Public Shared Function GetTeamSpeakServersByHostname(userId As Integer, nameSearch As String) As ObjectList

		' Nothing and a lone "%" both mean no hostname filter.
		If nameSearch Is Nothing Then nameSearch = String.Empty
		If nameSearch = "%" Then nameSearch = String.Empty
		' A term without % becomes a prefix match, so "ts1" becomes "ts1%". A term that contains %
		' anywhere is used unchanged.
		If nameSearch <> String.Empty And nameSearch.IndexOf("%") = -1 Then nameSearch = nameSearch & "%"

		Dim t As New TeamSpeakServer
		Dim dt As DataTable = Nothing
		Dim filter As WhereList = New WhereList
		' userId 0 or less adds no owner condition and returns servers for all users.
		If userId > 0 Then filter.Add("UserId", userId)
		If nameSearch <> String.Empty Then
			filter.Add("BaseHostname", ColumnOperator.Like, nameSearch)
			dt = t.GetAllRecords(filter)
		Else
			dt = t.GetAllRecords(filter)
		End If

		Return t.GetObjectList(dt)

	End Function

	''' <summary>
	''' Returns TeamSpeak connection for Telnet communication with the TeamSpeak application
	''' </summary>
	Public Function GetConnection() As TeamSpeakServerConnection
		Dim t As New TeamSpeakServerConnection
		Dim errorMessage As String = String.Empty
		' Logs in as super admin on the Telnet port. A failed login throws rather than returning
		' Nothing, so a returned connection is one whose login reported success.
		If Not t.SuperAdminLogin(Hostname, TelnetPort, SuperAdminLogin, SuperAdminPassword, errorMessage) Then
			t = Nothing
			Throw New Exception(String.Format("Could not connect to TeamSpeak server '{0}' on port '{1}' with login '{2}' and password '{3}'.", Hostname, TelnetPort, SuperAdminLogin, errorMessage))
		Else
			Return t
		End If
	End Function
#End Region

End Class
End Namespace
