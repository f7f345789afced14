Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Text
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Database
Imports System.IO
Imports System.Configuration
Imports System.Web
Imports System.Security.Permissions
Imports SolneZa.SDK.Remote
Imports SolneZa.SDK.Users
Imports SolneZa.Interfaces.Database
Imports System.Management
Imports System.Net
Imports System.Web.Services

<System.Web.Services.WebService(Namespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities")> _
Public Class ServerUtilities
    Inherits SolneZa.SDK.Remote.WebServiceBase

    ''' <summary>
    ''' Holds the Monitor's executable configuration, opened on the first GetMonitorAppSetting or
    ''' SetMonitorAppSetting call and reused after that, so a value written by SetMonitorAppSetting
    ''' is seen by later reads without the file being read again.
    ''' </summary>
    Private Shared _Settings As System.Configuration.Configuration
    ''' <summary>
    ''' License data returned by the license web methods. Every field except the three computed ones
    ''' is filled by name from the module XML, and any field added here must get a matching Case in
    ''' GetLicenseInfo and VerifyLicense.
    ''' </summary>
    Public Structure LicenseInfo
        Public LicenseKey As String
        Public LicenseName As String
        Public LicenseCompany As String
        Public LastUpdate As DateTime 'UTC
        Public LicensedVersion As String
        Public IsDemo As Boolean
        Public DemoExpires As String
        Public RemoteServers As Integer
        Public LastStatus As Integer
        Public LastMessage As String
        Public Enabled As Boolean
        Public UserRemoteServers As Integer
        ''' <summary>
        ''' Filled only by the full (non-quick) GetLicenseInfo path. It is the number of owned real
        ''' servers plus the number of packages that resolve to exactly one running master server.
        ''' </summary>
        Public RequiredUserRemoteServers As Integer
        ''' <summary>
        ''' Server ids, real and virtual, that the non-quick GetLicenseInfo counted as dedicated;
        ''' filled only on that path and Nothing otherwise.
        ''' </summary>
        Public DedicatedServers As Integer()
        Public DedicatedPackages As Integer()
        Public AllowedIPs As String
        Public ApiKey As String
        Public IsCommunity As Boolean ' This was added here for convenience reasons so we cast it to LicenseDetails
        ''' <summary>
        ''' When the XML lacks this key, HasValue skips it and the field stays 0. The -1 fallback
        ''' applies only once HasValue has passed; the same holds for TotalServiceLimit.
        ''' </summary>
        Public MasterServiceLimit As Integer
        Public TotalServiceLimit As Integer
    End Structure

    ' Cache Settings
    Private Shared _LicenseInfo As LicenseInfo
    ''' <summary>
    ''' Starting at 1900 makes the first DateDiff check far above 3 minutes, so the first call after
    ''' the process starts always rebuilds the cache.
    ''' </summary>
    Private Shared _LastCacheRefresh As DateTime = #1/1/1900#
    ''' <summary>
    ''' Serializes cache rebuilds so concurrent callers do not each run the module call and the
    ''' database queries.
    ''' </summary>
    Private Shared _tempLock As New Object()


    ''' <summary>
    ''' Sends one command message through the module gateway. Once SendMessage returns, an exception
    ''' recorded on the message args is rethrown here, so callers see module failures as ordinary
    ''' exceptions; otherwise the raw Response object is returned, and callers convert it to the XML
    ''' string they expect.
    ''' </summary>
    Private Function CallModuleApi(ByVal action As String, ByVal data As Object) As Object
        Dim modMsgArgs As New ModuleApiMessageArgs(ModuleApiMessageType.Command, action, data, True)
        IModuleApiGateway.GetInstance().SendMessage(modMsgArgs)
        If modMsgArgs.Exception IsNot Nothing Then
            Throw modMsgArgs.Exception
        End If
        Return modMsgArgs.Response
    End Function


    ''' <summary>
    ''' SOAP needs a distinct MessageName for each overload, so the three GetLicenseInfo forms are
    ''' exposed as separate operations; this one means use the cache and run the full calculation.
    ''' </summary>
    <WebMethod> _
    Public Function GetLicenseInfo() As LicenseInfo
        Return Me.GetLicenseInfo(False, False)
    End Function

    ''' <summary>
    ''' Same as the parameterless call, but forceCacheUpdate True skips the cache check and
    ''' rebuilds.
    ''' </summary>
    <WebMethod(MessageName:="GetLicenseInfoWithParam")> _
    Public Function GetLicenseInfo(ByVal forceCacheUpdate As Boolean) As LicenseInfo
        Return Me.GetLicenseInfo(forceCacheUpdate, False)
    End Function

    ''' <summary>
    ''' Returns the cached license when it is under 3 minutes old and has a key. Otherwise it asks
    ''' the module for the license XML and maps it onto LicenseInfo. Unless quick is set, it then
    ''' computes the dedicated server and package figures from the servers and the database, and
    ''' stores the result as the new cache.
    ''' </summary>
    <WebMethod(MessageName:="GetLicenseInfoWithParam2")> _
    Public Function GetLicenseInfo(ByVal forceCacheUpdate As Boolean, ByVal quick As Boolean) As LicenseInfo
        Me.VerifyWebServer()
        Try
            ' Lock-free fast path. The cache counts as valid only with a non-empty LicenseKey, so
            ' while the module returns no key, every call goes through the rebuild.
            If Not (forceCacheUpdate) AndAlso DateDiff(DateInterval.Minute, _LastCacheRefresh, Now) < 3 AndAlso Not String.IsNullOrEmpty(_LicenseInfo.LicenseKey) Then
                Return _LicenseInfo
            End If
            SyncLock _tempLock
                ' Checked again inside the lock because another thread may have refreshed the
                ' cache while this one was waiting; without this, each queued caller would rebuild
                ' in turn.
                If Not (forceCacheUpdate) AndAlso DateDiff(DateInterval.Minute, _LastCacheRefresh, Now) < 3 AndAlso Not String.IsNullOrEmpty(_LicenseInfo.LicenseKey) Then
                    Return _LicenseInfo
                End If
                ' The module's response is converted to String here; a non-string response fails
                ' the conversion and is wrapped as a RemoteException below.
                Dim data As String = CallModuleApi("getLicense", Nothing)
                Dim licenseXml As New XmlField(data)
                Dim info As New LicenseInfo
                ' Walks the public instance fields of LicenseInfo and copies each one the XML
                ' carries. Fields absent from the XML keep their defaults (Nothing, 0, False).
                For Each field As System.Reflection.FieldInfo In info.GetType.GetFields(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                    If licenseXml.HasValue(field.Name) Then
                        Select Case field.Name
                            Case "LicenseKey"
                                info.LicenseKey = licenseXml(field.Name)
                            Case "LicenseName"
                                info.LicenseName = licenseXml(field.Name)
                            Case "LicenseCompany"
                                info.LicenseCompany = licenseXml(field.Name)
                            Case "LastUpdate"
                                ' Convert UTC here (database provider does this too)
                                info.LastUpdate = DateTime.SpecifyKind(licenseXml(field.Name), DateTimeKind.Utc)
                            Case "LicensedVersion"
                                info.LicensedVersion = licenseXml(field.Name)
                            Case "IsDemo"
                                info.IsDemo = licenseXml(field.Name)
                            Case "DemoExpires"
                                info.DemoExpires = licenseXml(field.Name)
                            Case "RemoteServers"
                                info.RemoteServers = licenseXml(field.Name)
                            Case "LastStatus"
                                info.LastStatus = licenseXml(field.Name)
                            Case "LastMessage"
                                info.LastMessage = licenseXml(field.Name)
                            Case "Enabled"             ' MonitorLicense.Enabled
                                info.Enabled = licenseXml(field.Name)
                            Case "UserRemoteServers"   ' MonitorLicense.MaxLocations
                                info.UserRemoteServers = licenseXml(field.Name)
                            Case "AllowedIPs"
                                ' For string fields read with GetValue, String.Empty is the
                                ' fallback for a present but unreadable value; an absent key still
                                ' leaves Nothing.
                                info.AllowedIPs = licenseXml.GetValue(field.Name, String.Empty)
                            Case "ApiKey"
                                info.ApiKey = licenseXml.GetValue(field.Name, String.Empty)
                            Case "IsCommunity"
                                info.IsCommunity = licenseXml.GetValue(field.Name, False)
                            Case "MasterServiceLimit"
                                info.MasterServiceLimit = licenseXml.GetValue(field.Name, -1)
                            Case "TotalServiceLimit"
                                info.TotalServiceLimit = licenseXml.GetValue(field.Name, -1)
                            ' Reached when the XML carries a field name that has no Case, for
                            ' example RequiredUserRemoteServers. The whole call then fails, so the
                            ' XML and this Select must stay in step.
                            Case Else
                                Throw New NotImplementedException(field.Name)
                        End Select
                    End If
                Next
                ' The quick path returns the parsed license without the server calculation and
                ' without touching the cache. Its RequiredUserRemoteServers is 0 and its two
                ' arrays are Nothing.
                If Not quick Then
                    ' calculate required user rs and store it
                    Dim dedicated As New List(Of Integer)
                    ' Fixed at False, so the dedicated-list test in the single-server package
                    ' check below never excludes a package.
                    Dim excludeDedicated As Boolean = False
                    Dim reqUserRs = 0
                    ' enabledServers drives the owner count. allServers is used for lookups by id,
                    ' including disabled and virtual servers.
                    Dim enabledServers As ObjectList = SDK.Objects.Server.GetEnabledServers()
                    Dim allServers As ObjectList = SDK.Objects.Server.GetServers()
                    ' Counts at most one per enabled real server. Virtual servers are only reached
                    ' through their real server, so an owned virtual server never adds a second
                    ' count.
                    For Each srv As SDK.Objects.Server In enabledServers
                        If Not srv.IsVirtual Then
                            ' A real server with an owner counts once, and it and all its enabled
                            ' virtual servers go into dedicated. Contains keeps each id unique.
                            If srv.OwnerId > 0 Then
                                ' count
                                reqUserRs += 1
                                If Not dedicated.Contains(srv.ServerId) Then
                                    dedicated.Add(srv.ServerId)
                                End If
                                For Each vsrv As SDK.Objects.Server In SDK.Objects.Server.GetEnabledVirtualServers(srv.ServerId)
                                    If Not dedicated.Contains(vsrv.ServerId) Then
                                        dedicated.Add(vsrv.ServerId)
                                    End If
                                Next vsrv
                            Else
                                ' check for enabled vserver with ownerid
                                Dim isDed As Boolean = False
                                ' A real server with no owner still counts if any enabled virtual
                                ' server on it has one. For example, real A (owner 0) with V1
                                ' (owner 5) and V2 (owner 0) adds 1, and dedicated gains A, V1 and
                                ' V2.
                                Dim vsrvs As ObjectList = SDK.Objects.Server.GetEnabledVirtualServers(srv.ServerId)
                                For Each vsrv As SDK.Objects.Server In vsrvs
                                    If vsrv.OwnerId > 0 Then
                                        ' count
                                        reqUserRs += 1
                                        isDed = True
                                        ' Leaving on the first owned virtual server keeps the
                                        ' count at one per real server, however many owned virtual
                                        ' servers it hosts.
                                        Exit For
                                    End If
                                Next vsrv
                                If isDed Then
                                    If Not dedicated.Contains(srv.ServerId) Then
                                        dedicated.Add(srv.ServerId)
                                    End If
                                    For Each vsrv As SDK.Objects.Server In vsrvs
                                        If Not dedicated.Contains(vsrv.ServerId) Then
                                            dedicated.Add(vsrv.ServerId)
                                        End If
                                    Next vsrv
                                End If
                            End If
                        End If
                    Next srv
                    Dim reqUserDedPackages As Integer = 0
                    Dim dedPkgs As New List(Of Integer)
                    Dim con As IDatabaseProvider = DatabaseManager.CreateDatabaseManager
                    Dim linux As New List(Of ServerRecord)
                    ' Loads every non-master resource pool row with its operating system and
                    ' enable flag, whatever the OS. The override checks below look up entries here
                    ' by baseinstallid.
                    For Each dr As DataRow In con.Execute("SELECT baseinstall.baseinstallid, resourcepool.server_operatingsystem , resourcepool.server_enableauth  FROM resourcepool INNER JOIN pool_packages  ON  pool_packages.resourcepoolid = resourcepool.resourcepoolid  INNER JOIN baseinstall  ON baseinstall.packageid = pool_packages.ipakid WHERE resourcepool.server_masterserver IS FALSE").Rows
                        ' A NULL enable flag is treated as 0, so such rows count as disabled when
                        ' the overrides are checked.
                        If IsDBNull(dr("server_enableauth")) Then dr("server_enableauth") = 0
                        Dim pd As New ServerRecord
                        pd.ServerId = CType(dr("baseinstallid"), Integer)
                        pd.ServerOperatingSystem = CType(dr("server_operatingsystem"), SDK.Objects.OperatingSystem)
                        pd.IsEnabled = CType(dr("server_enableauth"), Integer) = 1
                        linux.Add(pd)
                    Next
                    ' Only packages with TotalServers = -1 or MasterServiceLimit = -1 are looked
                    ' at, in ScriptId order; that order decides which package first adds a shared
                    ' real server to dedicated.
                    Dim packageList As DataTable = con.Execute("SELECT 
    BaseInstall.BaseInstallId ,
    BaseInstall.Servers ,
    BaseInstall.OverrideServers
    FROM BaseInstall 
    WHERE 
    BaseInstall.TotalServers = -1 OR 
    BaseInstall.MasterServiceLimit = -1
    ORDER BY BaseInstall.ScriptId ASC
")
                    For Each dr As DataRow In packageList.Rows
                        Dim packageId As Integer = CType(dr("BaseInstallId"), Integer)
                        Dim serverIds As String = CType(dr("Servers"), String)
                        ' An empty Servers value or one of "-1" skips the package entirely, so it
                        ' is never counted as dedicated.
                        If Not String.IsNullOrEmpty(serverIds.Trim) AndAlso serverIds.Trim <> "-1" Then
                            ' baseServers is edited while the loop below walks baseVirtualServers,
                            ' an untouched copy of the same ids. This lets removals and additions
                            ' happen without disturbing the loop.
                            Dim baseServers As List(Of String) = New List(Of String)(serverIds.Split(","c))
                            Dim baseVirtualServers As List(Of String) = New List(Of String)(serverIds.Split(","c))
                            Dim hasWindows As Boolean = False, hasLinux As Boolean = False
                            Dim overrideServers As String = CType(dr("OverrideServers"), String)
                            ' The override list decides which operating systems may stay in
                            ' baseServers. Only enabled override entries set hasWindows or
                            ' hasLinux. With an empty OverrideServers both flags stay False, so
                            ' every Windows or Linux server is later removed from baseServers.
                            If Not String.IsNullOrEmpty(overrideServers.Trim) Then
                                Dim [overrides] As New List(Of String)
                                ' An override of "-1" stands for every row loaded from the
                                ' resource pool query above.
                                If overrideServers.Trim = "-1" Then
                                    For Each l As ServerRecord In linux
                                        [overrides].Add(CType(l.ServerId, String))
                                    Next
                                Else
                                    [overrides].AddRange(overrideServers.Split(","c))
                                End If
                                For Each o As String In [overrides]
                                    ' ServerRecord is a structure, so Find returns a default
                                    ' record with IsEnabled False for an unknown id, and that id
                                    ' sets neither flag. A non-numeric id makes CInt throw.
                                    Dim osdata As ServerRecord = linux.Find(Function(os As ServerRecord) os.ServerId = CInt(o))
                                    If osdata.IsEnabled Then
                                        If osdata.ServerOperatingSystem = SDK.Objects.OperatingSystem.Windows Then
                                            hasWindows = True
                                        ElseIf osdata.ServerOperatingSystem = SDK.Objects.OperatingSystem.Linux Then
                                            hasLinux = True
                                        End If
                                    End If
                                Next o
                            End If

                            ' Walks backwards over the untouched copy, so each listed id is
                            ' visited exactly once even though baseServers shrinks and grows.
                            For i As Integer = baseVirtualServers.Count - 1 To 0 Step -1
                                Dim packageServer As SDK.Objects.Server = CType(allServers.FindByKey(CType(baseVirtualServers(i), Integer)), SDK.Objects.Server)
                                ' Ids that match no server, or a disabled one, are dropped and
                                ' skip the cascade below.
                                If packageServer Is Nothing Then
                                    baseServers.Remove(baseVirtualServers(i))
                                    Continue For
                                Else
                                    If Not packageServer.Enabled Then
                                        baseServers.Remove(baseVirtualServers(i))
                                        Continue For
                                    End If
                                    ' A virtual server is swapped for its real server, so two
                                    ' virtual servers on the same host reduce to one entry. If the
                                    ' real server is missing, the id is dropped and packageServer
                                    ' stays Nothing for the loop below.
                                    If packageServer.IsVirtual Then
                                        'Replace the virtual server with it's real server, to check the OperatingSystem
                                        packageServer = CType(allServers.FindByKey(packageServer.RealServerId), SDK.Objects.Server)
                                        If packageServer Is Nothing Then
                                            baseServers.Remove(baseVirtualServers(i))
                                        Else
                                            ' remove and add realserverid to prevent duplicates
                                            baseServers.Remove(baseVirtualServers(i))
                                            ' The real server's Integer id is stored in its string
                                            ' form, so later Remove and CInt calls on baseServers
                                            ' keep working.
                                            baseServers.Add(packageServer.ServerId)
                                        End If
                                    End If

                                    'Check if server group has any virtual servers attached to it which need to be removed
                                    For Each checkServer As SDK.Objects.Server In allServers
                                        ' Removes every virtual server hosted on this real server,
                                        ' then every server whose OS was not enabled by the
                                        ' overrides. A real server can remove itself this way when
                                        ' its OS is not allowed.
                                        If checkServer.IsVirtual AndAlso checkServer.RealServerId = packageServer.ServerId Then
                                            baseServers.Remove(CType(checkServer.ServerId, String))
                                        End If
                                        If checkServer.OperatingSystem = SDK.Objects.OperatingSystem.Linux And Not hasLinux Then
                                            baseServers.Remove(CType(checkServer.ServerId, String))
                                        End If

                                        If checkServer.OperatingSystem = SDK.Objects.OperatingSystem.Windows And Not hasWindows Then
                                            baseServers.Remove(CType(checkServer.ServerId, String))
                                        End If

                                    Next
                                End If
                            Next

                            ' A package counts as dedicated only when its server list collapses to
                            ' exactly one entry. For example, Servers "7,8" where 8 is a virtual
                            ' server on 7 becomes just "7".
                            If baseServers.Count = 1 AndAlso Not (excludeDedicated And dedicated.Contains(CInt(baseServers(0)))) Then
                                Dim isRS As Boolean = True
                                'Need to wrap in query, as getstate is not implemented in IDatabaseProvider
                                Dim res As Integer = CInt(con.Execute(String.Format("SELECT (SELECT Count(*) FROM baseinstall WHERE masterserver = true AND baseinstallid =get_realserverid(baseinstallid)) = 1 and get_state(baseinstallid) = 2 AS isrs from baseinstall where baseinstallid = {0}", packageId)).Rows(0)(0))
                                ' A result of 0 means the package's real server is not a master
                                ' server in state 2, so the package is not counted.
                                If res = 0 Then isRS = False
                                'Check if realserver is in running state
                                If isRS Then
                                    ' The package id is recorded and counted. The real server
                                    ' behind the single entry is then added to dedicated.
                                    dedPkgs.Add(packageId)
                                    reqUserDedPackages += 1


                                    'server virtualserver
                                    Dim virtualServer As SDK.Objects.Server = CType(allServers.FindByKey(CInt(baseServers(0))), SDK.Objects.Server)
                                    ' Adding the real server and cascading its virtual servers
                                    ' only once keeps dedicated free of duplicates when several
                                    ' packages share one host.
                                    If Not virtualServer Is Nothing Then
                                        Dim realServerId As Integer
                                        If virtualServer.IsVirtual Then
                                            realServerId = virtualServer.RealServerId
                                        Else
                                            realServerId = virtualServer.ServerId
                                        End If
                                        If Not dedicated.Contains(realServerId) Then
                                            dedicated.Add(realServerId)
                                            'cascade
                                            For Each checkServer As SDK.Objects.Server In allServers
                                                If checkServer.IsVirtual AndAlso checkServer.RealServerId = realServerId AndAlso Not dedicated.Contains(checkServer.ServerId) Then
                                                    dedicated.Add(checkServer.ServerId)
                                                End If
                                            Next
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Next
                    ' For example, 2 owned real servers plus 1 single-server package gives
                    ' RequiredUserRemoteServers = 3.
                    info.RequiredUserRemoteServers = reqUserRs + reqUserDedPackages
                    info.DedicatedPackages = dedPkgs.ToArray
                    info.DedicatedServers = dedicated.ToArray
                    ' The cache and its timestamp are replaced only after the full calculation
                    ' succeeds, so a failed rebuild leaves the previous cache in place.
                    _LicenseInfo = info
                    _LastCacheRefresh = Now
                End If
                ' Returning from inside SyncLock releases the lock on exit.
                Return info
            End SyncLock
        Catch ex As RemoteException
            ' Exceptions that are already RemoteException pass through unchanged; everything else
            ' is logged once and wrapped.
            Throw
        Catch ex As Exception
            LogManager.WriteError(ex)
            Throw New RemoteException(ex)
        End Try
    End Function


    ''' <summary>
    ''' Asks the module to refresh the license. The cached LicenseInfo is not cleared, so
    ''' GetLicenseInfo may return the old value for up to 3 minutes unless it is forced.
    ''' </summary>
    <WebMethod()> _
    Public Sub UpdateLicense()
            Me.VerifyWebServer()
            Try
                    Me.CallModuleApi("updateLicense", Nothing)
            Catch ex As RemoteException
                    Throw
            Catch ex As Exception
                    LogManager.WriteError(ex)
                    Throw New RemoteException(ex)
            End Try
    End Sub

    ''' <summary>
    ''' Asks the module to check the given key, name and company, optionally saving them, and maps
    ''' the returned XML the same way as GetLicenseInfo. It neither reads nor updates the license
    ''' cache, even when saveLicense is True.
    ''' </summary>
    <WebMethod()> _
    Public Function VerifyLicense(ByVal licenseKey As String, ByVal licenseName As String, ByVal licenseCompany As String, _
                                  ByVal saveLicense As Boolean) As LicenseInfo
        Me.VerifyWebServer()
        Try
            ' The arguments travel as one object array in the order key, name, company, save flag,
            ' which the module must read in that order.
            Dim data As String = CallModuleApi("verifyLicense", New Object() {licenseKey, licenseName, licenseCompany, saveLicense})
            Dim licenseXml As New XmlField(data)
            Dim info As New LicenseInfo
            For Each field As System.Reflection.FieldInfo In info.GetType.GetFields(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
                If licenseXml.HasValue(field.Name) Then
                    Select Case field.Name
                        Case "LicenseKey"
                            info.LicenseKey = licenseXml(field.Name)
                        Case "LicenseName"
                            info.LicenseName = licenseXml(field.Name)
                        Case "LicenseCompany"
                            info.LicenseCompany = licenseXml(field.Name)
                        Case "LastUpdate"
                            ' Convert UTC here (database provider does this too)
                            info.LastUpdate = DateTime.SpecifyKind(licenseXml(field.Name), DateTimeKind.Utc)
                        Case "LicensedVersion"
                            info.LicensedVersion = licenseXml(field.Name)
                        Case "IsDemo"
                            info.IsDemo = licenseXml(field.Name)
                        Case "DemoExpires"
                            info.DemoExpires = licenseXml(field.Name)
                        Case "RemoteServers"
                            info.RemoteServers = licenseXml(field.Name)
                        Case "LastStatus"
                            info.LastStatus = licenseXml(field.Name)
                        Case "LastMessage"
                            info.LastMessage = licenseXml(field.Name)
                        Case "Enabled"             ' MonitorLicense.Enabled
                            info.Enabled = licenseXml(field.Name)
                        Case "UserRemoteServers"   ' MonitorLicense.MaxLocations
                            info.UserRemoteServers = licenseXml(field.Name)
                        Case "AllowedIPs"
                            info.AllowedIPs = licenseXml.GetValue(field.Name, String.Empty)
                        Case "ApiKey"
                            info.ApiKey = licenseXml.GetValue(field.Name, String.Empty)
                        Case "IsCommunity"
                            info.IsCommunity = licenseXml(field.Name)
                        Case "MasterServiceLimit"
                            info.MasterServiceLimit = licenseXml.GetValue(field.Name, -1)
                        Case "TotalServiceLimit"
                            info.TotalServiceLimit = licenseXml.GetValue(field.Name, -1)
                        Case Else
                            Throw New NotImplementedException(field.Name)
                    End Select
                End If
            Next
            Return info
        Catch ex As RemoteException
            Throw
        Catch ex As Exception
            LogManager.WriteError(ex)
            Throw New RemoteException(ex)
        End Try
    End Function

    ''' <summary>
    ''' Asks for the available updates for the running version and the cached license key. It adds a
    ''' 100-character ShortDescription column and records the newest release and its notes in
    ''' database settings, or clears them when nothing newer exists.
    ''' </summary>
    <WebMethod> _
    Public Function GetAvailableUpdates() As DataTable
        Dim bDisconnect As Boolean = False
        Try
            Dim counter As Integer
            ' bDisconnect is True only when this call opened the thread's connection, so the
            ' Finally block closes only connections it owns.
            bDisconnect = DatabaseManager.CreateDatabaseManagerForThread()
            SolneZa.SDK.Remote.WebServices.WebServiceManager.ConfigureCertificatePolicy()
            Dim updateManager As New um.UpdateManager_v1_0_0
            ' The license key comes through the cached GetLicenseInfo path, so this call can also
            ' trigger the full license calculation.
            Dim ds As DataSet = updateManager.GetAvailableUpdates(Utility.GetSolneZaVersion, GetLicenseInfo.LicenseKey)

            If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then
                Dim dtRes As DataTable = ds.Tables(0)
                ' ShortDescription is filled from the raw text before ReleaseDescription is
                ' wrapped, so it never contains the added div markup.
                dtRes.Columns.Add(New DataColumn("ShortDescription", GetType(String)))
                For counter = 0 To dtRes.Rows.Count - 1
                    dtRes.Rows(counter)("ShortDescription") = Left(dtRes.Rows(counter)("ReleaseDescription").ToString, 100)
                    ' Each description is wrapped in a fixed-width div for display; the wrapped
                    ' form is what gets stored as release notes.
                    dtRes.Rows(counter)("ReleaseDescription") = String.Format("<div style='width:525px;'>{0}</div>", dtRes.Rows(counter)("ReleaseDescription"))
                Next
                If dtRes.Rows.Count > 0 Then
                    ' The first row's ShortDescription is parsed as a Version. Its text must look
                    ' like "5.3" or "5.3.1"; anything else throws and is returned as a
                    ' RemoteException.
                    Dim ver As New Version(CType(dtRes.Rows(0)("ShortDescription"), String))
                    Dim verNow As New Version(Utility.GetSolneZaVersion)
                    If ver > verNow Then
                        Dim updateRelease As String = Utility.GetDatabaseValue(CheckForUpdateReleaseIdSettingName)
                        ' With no recorded release, the running version is the baseline. For
                        ' example, running 5.1, first row 5.3 and stored 5.2 gives 5.3 >= 5.2, so
                        ' 5.3 and its notes are stored.
                        If String.IsNullOrEmpty(updateRelease) Then updateRelease = Utility.GetSolneZaVersion
                        Dim verRel As New Version(updateRelease)
                        ' A recorded release newer than the first row is left alone rather than
                        ' replaced with an older one.
                        If ver >= verRel Then
                            Utility.SetDatabaseValue(CheckForUpdateReleaseIdSettingName, ver.ToString)
                            Utility.SetDatabaseValue(CheckForUpdateReleaseNotesIdSettingName, CType(dtRes.Rows(0)("ReleaseDescription"), String))
                        End If
                    ElseIf ver <= verNow Then

                        ' When the newest listed release is not above the running version, both
                        ' recorded settings are cleared.
                        Utility.SetDatabaseValue(CheckForUpdateReleaseIdSettingName, String.Empty)
                        Utility.SetDatabaseValue(CheckForUpdateReleaseNotesIdSettingName, String.Empty)
                    End If
                End If
                Return dtRes
            Else
                Return Nothing
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
            Throw New RemoteException(ex)
        Finally
            ' Runs on success and on failure, so a connection opened by this call is not left on
            ' the thread.
            If bDisconnect Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Function

    ''' <summary>
    ''' Rejects the call if the in-progress marker exists. Otherwise it fetches the release details,
    ''' runs each pre-update script, records the applied ScriptId, clears the pending-update
    ''' settings, builds the download URL and hands it to the download-and-extract method.
    ''' </summary>
    <WebMethod()> _
    Public Sub BeginUpdate(ByVal releaseId As Integer)
        Dim bDisconnect As Boolean = False
        Try
            Dim i As Integer

            bDisconnect = DatabaseManager.CreateDatabaseManagerForThread()

            ' The marker path is resolved under the web application, so the check depends on
            ' HttpContext.Current being available.
            If IO.File.Exists(HttpContext.Current.Server.MapPath(InProgressFile)) Then
                Throw New Exception("An update is already in progress.")
            End If
            SolneZa.SDK.Remote.WebServices.WebServiceManager.ConfigureCertificatePolicy()
            Dim updateManager As New um.UpdateManager_v1_0_0
            ' The last applied ScriptId, stored below, is sent back with each details request.
            Dim licenseId As Integer = CType(Utility.GetDatabaseValue(UpdateReleaseNotesIdSettingName, NullValue.Integer), Integer)
            Dim ds As DataSet = updateManager.GetUpdateDetails(Utility.GetSolneZaVersion, UpdateProduct, releaseId, licenseId)

            ' Both tables are read by name. VersionDetails must have at least one row, because row
            ' 0 supplies the ScriptId and the URL parts.
            Dim dtUpdateDetails As DataTable = ds.Tables("VersionDetails")
            Dim dtSteps As DataTable = ds.Tables("VersionSteps")

            'Run all the pre update scripts
            If Not dtSteps Is Nothing AndAlso dtSteps.Rows.Count > 0 Then
                ' One provider is shared by all step scripts and is disconnected in Finally even
                ' when a script fails.
                Dim provider As IDatabaseProvider = DatabaseManager.CreateDatabaseManager(False)
                Try
                    For i = 0 To dtSteps.Rows.Count - 1
                        Dim script As String = CType(dtSteps.Rows(i)("Script"), String)
                        ' Each step gets a fresh engine with the same two variables, so scripts
                        ' share state only through the database.
                        Dim engine As New SolneZa.SDK.Scripting.Engines.IronPythonEngine()

                        engine.AddVariable("db", provider)
                        engine.AddVariable("thisServer", MonitorConfiguration.ThisServer)
                        engine.SetScript(script)
                        engine.Execute(Nothing)
                    Next
                    ' The ScriptId is saved only after every step has run; a failing step leaves
                    ' the previous value, so the next details request still reports the old one.
                    Utility.SetDatabaseValue(UpdateReleaseNotesIdSettingName, CType(dtUpdateDetails.Rows(0)("ScriptId"), String))

                Catch
                    Throw
                Finally
                    provider.Disconnect()
                End Try

            End If

            ' The pending-update settings are cleared before the download, so a failed download
            ' does not leave the update listed as pending.
            Utility.SetDatabaseValue(CheckForUpdateReleaseIdSettingName, String.Empty)
            Utility.SetDatabaseValue(CheckForUpdateReleaseNotesIdSettingName, String.Empty)

            Dim updateUrl As String = "http://www.vendor.example/Updates/Monitor/{0}/Standard_{0}_Release_v{1}.zip"
            ' A non-empty database setting replaces the default address template.
            Dim altUpdateURL As String = Utility.GetDatabaseValue(AltUpdateFileUrlSettingName)

            If Not String.IsNullOrEmpty(altUpdateURL) Then
                updateUrl = altUpdateURL
            End If
            ' The template may use {0} UpdateDirectory, {1} VersionNumber, {2} ReleaseId, {3}
            ' ReleaseName and {4} UpgradeFilename; the default template uses only {0} and {1}.
            Dim updateNow As String = String.Format(updateUrl, dtUpdateDetails.Rows(0)("UpdateDirectory"), dtUpdateDetails.Rows(0)("VersionNumber"), dtUpdateDetails.Rows(0)("ReleaseId"), dtUpdateDetails.Rows(0)("ReleaseName"), dtUpdateDetails.Rows(0)("UpgradeFilename"))

            UpdateSolneZaFiles(updateNow)
        Catch ex As Exception
            ' A RemoteException thrown by the nested web method call passes through without being
            ' wrapped a second time.
            If TypeOf ex Is RemoteException Then Throw
            LogManager.WriteError(ex)
            Throw New RemoteException(ex)
        Finally
            If bDisconnect Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Downloads an archive from url into the temp path, extracts it into a fixed temp folder,
    ''' deletes the archive and then records that folder for the upgrade through
    ''' RestartMonitor(True).
    ''' </summary>
    <WebMethod()> _
    Public Sub UpdateSolneZaFiles(ByVal url As String)
        Dim bDisconnect As Boolean = False
        Try
            bDisconnect = DatabaseManager.CreateDatabaseManagerForThread()
            SolneZa.SDK.Remote.WebServices.WebServiceManager.ConfigureCertificatePolicy()

            ' Checked again here because this method is also a web method of its own and can be
            ' called without BeginUpdate.
            If IO.File.Exists(HttpContext.Current.Server.MapPath(InProgressFile)) Then
                Throw New Exception("An update is already in progress.")
            End If

            Dim sTempPath As String = IO.Path.Combine(Utility.GetTempPath(), DefaultTempFolderName)
            ' The archive name is the folder name plus the URL's extension; a URL ending in ".zip"
            ' gives the folder name plus ".zip" in the temp path.
            Dim sLocalTempFile As String = IO.Path.Combine(Utility.GetTempPath(), DefaultTempFolderName & IO.Path.GetExtension(url))
            Dim wc As New System.Net.WebClient()
            ' Leftovers from an earlier attempt are removed first, so the extracted folder holds
            ' only this release and DownloadFile does not meet an existing file.
            If IO.Directory.Exists(sTempPath) Then
                IO.Directory.Delete(sTempPath, True)
            End If
            If IO.File.Exists(sLocalTempFile) Then
                IO.File.Delete(sLocalTempFile)
            End If

            wc.DownloadFile(url, sLocalTempFile)

            ' ThrowException makes extraction failures raise exceptions, so a broken archive stops
            ' the call before the restart step.
            Dim zip As New SolneZa.SDK.Misc.CompressionTools() With {.ThrowException = True}
            zip.Decompress(sLocalTempFile, sTempPath)

            ' Only the archive is deleted; the extracted folder stays for the upgrade step to
            ' read.
            IO.File.Delete(sLocalTempFile)
            'Restart monitor with upgrade
            RestartMonitor(True)
        Catch ex As Exception
            If TypeOf ex Is RemoteException Then Throw
            LogManager.WriteError(ex)
            Throw New RemoteException(ex)
        Finally
            If bDisconnect Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the raw details DataSet for a release, sending the same last-applied ScriptId that
    ''' BeginUpdate uses.
    ''' </summary>
    <WebMethod()> _
    Public Function GetUpdateDetails(ByVal releaseId As Integer) As DataSet
        Dim bDisconnect As Boolean = False
        Try
            bDisconnect = DatabaseManager.CreateDatabaseManagerForThread()
            SolneZa.SDK.Remote.WebServices.WebServiceManager.ConfigureCertificatePolicy()
            Dim updateManager As New um.UpdateManager_v1_0_0
            Dim licenseId As Integer = CType(Utility.GetDatabaseValue(UpdateReleaseNotesIdSettingName, NullValue.Integer), Integer)
            Dim ds As DataSet = updateManager.GetUpdateDetails(Utility.GetSolneZaVersion, UpdateProduct, releaseId, licenseId)
            Return ds
        Catch ex As Exception
            If TypeOf ex Is RemoteException Then Throw
            LogManager.WriteError(ex)
            Throw New RemoteException(ex)
        Finally
            If bDisconnect Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Function

    ''' <summary>
    ''' Makes sure the OS account for a virtual server exists, writes its memory, affinity and NUMA
    ''' settings to a per-account XML file, applies or removes its disk quota, and updates the
    ''' affinity only when asked.
    ''' </summary>
    <WebMethod()> _
    Public Sub ConfigureVirtualServer(ByVal virtualServerId As Integer, ByVal changedAffinity As Boolean)
        Dim bDisconnect As Boolean = False
        Try
            Dim virtualServer As SDK.Objects.Server
            Dim accountName As String

            bDisconnect = DatabaseManager.CreateDatabaseManagerForThread()
            ' The server is loaded by id over the thread connection opened just above.
            virtualServer = New SDK.Objects.Server(virtualServerId)

            ' Get the accountname
            If (MonitorConfiguration.ThisServer.OperatingSystem = SDK.Objects.OperatingSystem.Windows) Then
                ' The account name depends on this server's OS. For id 12 it is "VSInstall_12" on
                ' Windows and "Install_12" on Linux; any other OS throws.
                accountName = String.Format("VSInstall_{0}", virtualServer.ServerId)
            ElseIf (MonitorConfiguration.ThisServer.OperatingSystem = SDK.Objects.OperatingSystem.Linux) Then
                accountName = String.Format("Install_{0}", virtualServer.ServerId)
            Else
                Throw New NotImplementedException(MonitorConfiguration.ThisServer.OperatingSystem.ToString())
            End If

            ' Check if accountname exists
            If (MonitorConfiguration.ThisServer.OperatingSystemService.UserExists(accountName) = False) Then
                ' Create user
                MonitorConfiguration.ThisServer.OperatingSystemService.CreateUser(accountName, virtualServer.MonitorPassword, "VS Install")
            End If

            ' Store virtualserver settings
            Dim config As String = String.Format("C:/Home/vsettings_{0}.xml", accountName)
            ' An existing settings file is loaded first, so keys other than the three written
            ' below survive.
            Dim xmlSettings As New XmlField

            If (MonitorConfiguration.ThisServer.FileSystemService.FileExists(config)) Then
                xmlSettings.LoadFromFile(config)
            End If

            xmlSettings.SetValue("Memory", virtualServer.Memory)
            xmlSettings.SetValue("Affinity", virtualServer.Affinity)
            xmlSettings.SetValue("NumaNode", virtualServer.NumaNode)
            xmlSettings.SaveToFile(config)

            ' Set quota
            If (virtualServer.DiskSpace = 0) Then
                ' A DiskSpace of 0 means no quota, so any existing quota is removed rather than
                ' set to zero.
                MonitorConfiguration.ThisServer.FileSystemService.DeleteQuota(accountName, virtualServer.DiskDrive)
            Else
                MonitorConfiguration.ThisServer.FileSystemService.SetQuota(accountName, virtualServer.DiskDrive, virtualServer.DiskSpace)
            End If

            ' Set affinity
            If (changedAffinity = True) Then ' Successful commit in the controlpanel
                MonitorConfiguration.ThisServer.ServiceManagerService.UpdateVirtualServerAffinity(virtualServer.ServerId)
            End If

        Catch ex As RemoteException
            Throw
        Catch ex As Exception
            ' The server id is logged with the error to show which server failed.
            LogManager.WriteError(ex, virtualServerId)
            Throw New RemoteException(ex)
        Finally
            'Disconnect
            If bDisconnect Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Errors are wrapped in RemoteException like the other web methods, so callers get one error
    ''' type.
    ''' </summary>
    <WebMethod()> _
    Public Function GetMonitorVersion() As String
        Try
            Return Utility.GetSolneZaVersion
        Catch ex As RemoteException
            Throw
        Catch ex As Exception
            LogManager.WriteError(ex)
            Throw New RemoteException(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns Nothing when the setting is missing, unlike GetAppSetting, which returns an empty
    ''' string.
    ''' </summary>
    <WebMethod()> _
    Public Function GetDatabaseProvider() As String
        Return Utility.AppSettings.Get("DatabaseProvider")
    End Function

    ''' <summary>
    ''' Errors are logged with the key and value before being wrapped.
    ''' </summary>
    <WebMethod()> _
    Public Sub StorePageParameter(ByVal key As String, ByVal value As String)
        Try
            SolneZa.SDK.Cache.StorePageParameter(key, value)
        Catch ex As RemoteException
            Throw
        Catch ex As Exception
            LogManager.WriteError(ex, key, value)
            Throw New RemoteException(ex)
        End Try
    End Sub

    <WebMethod()> _
    Public Sub StoreToCache(ByVal key As String, ByVal value As String)
        Cache.StoreToCache(key, value)
    End Sub

    ''' <summary>
    ''' A missing entry and a stored empty string both return String.Empty, so callers cannot tell
    ''' them apart.
    ''' </summary>
    <WebMethod()> _
    Public Function GetFromCache(ByVal key As String) As String
        Dim res As Object = Cache.GetFromCache(key)
        Return If(res Is Nothing, String.Empty, res.ToString)
    End Function

    ''' <summary>
    ''' A missing key returns String.Empty instead of Nothing.
    ''' </summary>
    <WebMethod()> _
    Public Function GetAppSetting(ByVal key As String) As String
        Try
            Dim value As String = Utility.AppSettings.Get(key)
            If value Is Nothing Then
                Return String.Empty
            End If
            Return value
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try
    End Function

    ' read appsettings from the Monitor's executable configuration file
    <WebMethod()> _
    Public Function GetMonitorAppSetting(ByVal key As String) As String
        Try
            ' The configuration object is opened once and then shared with SetMonitorAppSetting.
            If _Settings Is Nothing Then
                _Settings = ConfigurationManager.OpenExeConfiguration(Path.Combine(Utility.AppSettings("ConfigPath"), Utility.MonitorConfigFile))
            End If
            ' Locking on the shared configuration object keeps reads from running during a Remove,
            ' Add and Save sequence.
            SyncLock _Settings
                If _Settings.AppSettings.Settings(key) IsNot Nothing Then
                    Return _Settings.AppSettings.Settings(key).Value
                Else
                    Return String.Empty
                End If
            End SyncLock
        Catch expArg As Exception
            Throw New RemoteException(expArg)
        End Try
    End Function

    ' write appsettings to the Monitor's executable configuration file
    <WebMethod()> _
    Public Sub SetMonitorAppSetting(ByVal key As String, ByVal value As String)
        Try
            If _Settings Is Nothing Then
                _Settings = ConfigurationManager.OpenExeConfiguration(Path.Combine(Utility.AppSettings("ConfigPath"), Utility.MonitorConfigFile))
            End If
            SyncLock _Settings
                ' Remove then Add leaves the key holding just the new value, and Save writes it to
                ' the file at once.
                _Settings.AppSettings.Settings.Remove(key)
                _Settings.AppSettings.Settings.Add(key, value)
                _Settings.Save()
            End SyncLock
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the restart marker with a fresh empty file; creating a new file even when one
    ''' already exists gives it a new timestamp.
    ''' </summary>
    <WebMethod()> _
    Public Sub RestartMonitor()
        Try
            If IO.File.Exists("c:\Home\restart.txt") Then
                IO.File.Delete("c:\Home\restart.txt")
            End If
            IO.File.CreateText("c:\Home\restart.txt").Close()
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' On Windows it restarts the service named in ServiceManager.xml. On other systems it sends
    ''' SIGUSR1 to the process id read from the helper pid file.
    ''' </summary>
    <WebMethod()> _
    Public Sub RestartServiceManager()
        Try
            Dim opSystem As SDK.Objects.OperatingSystem = SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem
            If opSystem = SDK.Objects.OperatingSystem.Windows Then
                ' The service name is read from the "pid" setting of that file, opened as an
                ' executable configuration.
                Dim serviceName As String = System.Configuration.ConfigurationManager.OpenExeConfiguration("/Home/ServiceManager.xml").AppSettings.Settings("pid").Value
                Dim svc As New ServiceProcess.ServiceController(serviceName)
                'stop
                If svc.Status = ServiceProcess.ServiceControllerStatus.Running Then
                    svc.Stop()
                    ' Waiting for Stopped before Start is needed because starting a service that
                    ' is still stopping fails.
                    svc.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped)
                End If
                'start
                svc.Start()
            Else
                Using svc As New Process
                    ' The pid file text is trimmed so a trailing newline does not end up in the
                    ' kill arguments.
                    svc.StartInfo.FileName = "kill"
                    svc.StartInfo.Arguments = "-s SIGUSR1 " & SDK.Misc.FileSystem.ReadAllText(IO.Path.Combine(Utility.AppSettings("ConfigPath"), Utility.MonitorHelperPidFile)).Trim()
                    svc.Start()
                    svc.WaitForExit()
                End Using
            End If
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' With upgrade True it only writes the extracted update folder path to updatefolder.txt and
    ''' creates no restart marker. With False it behaves like RestartMonitor().
    ''' </summary>
    <WebMethod(MessageName:="RestartMonitorWithUpgrade")> _
    Public Sub RestartMonitor(ByVal upgrade As Boolean)
        Try
            If upgrade Then
                ' This must match the folder that the download-and-extract method decompresses
                ' into.
                Dim sTempPath As String = IO.Path.Combine(Utility.GetTempPath(), DefaultTempFolderName)

                ' update name of temp folder to be used in MonitorUpgrade
                If IO.File.Exists("c:\home\updatefolder.txt") Then
                    IO.File.Delete("c:\home\updatefolder.txt")
                End If
                ' Flush and Close make sure the path is on disk before the call returns.
                With IO.File.CreateText("c:\home\updatefolder.txt")
                    .Write(sTempPath)
                    .Flush()
                    .Close()
                End With
            Else
                RestartMonitor()
            End If
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the current monitor.edit to monitor.bak and writes contents as a new monitor.edit.
    ''' Errors are not wrapped, so callers receive the raw IO exception.
    ''' </summary>
    <WebMethod()>
    Public Sub WriteMonitorConfig(ByVal contents As String)
        Dim monitorconfig As New IO.FileInfo("c:\home\monitor.edit")

        ' The old backup is deleted first because FileInfo.MoveTo throws when the destination
        ' exists.
        If IO.File.Exists("C:\Home\monitor.bak") Then IO.File.Delete("C:\Home\monitor.bak")
        ' monitor.edit must exist or MoveTo throws before anything is written. Once it has been
        ' moved, OpenWrite creates a new file, so no old bytes remain past the new contents.
        monitorconfig.MoveTo("C:\Home\monitor.bak")
        With New IO.StreamWriter(IO.File.OpenWrite("c:\home\monitor.edit"))
            .Write(contents)
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Resolved once when the type initializes, from the LogPath app setting, so changing LogPath
    ''' takes effect only after a restart.
    ''' </summary>
    Private Shared OverrideSettingsFile As String = Path.Combine(ConfigurationManager.AppSettings("LogPath"), "control.xml")

    <WebMethod> _
    Public Function GetMonitorDirectory() As String
        ' Uses the process's current working directory, which is not necessarily where the
        ' executable lives.
        Return SDK.Misc.FileSystem.FixAbsolutePath(IO.Directory.GetCurrentDirectory, SDK.Misc.Server.GetCurrentOperatingSystem)
    End Function

    <WebMethod> _
    Public Function GetMonitorLogsDirectory() As String
        Return Utility.GetMonitorLogPath()
    End Function

    <WebMethod> _
    Public Function GetServiceManagerLogsDirectory() As String
        Return Utility.GetServiceManagerLogPath()
    End Function

    ''' <summary>
    ''' The temp path is normalized for the current OS in the same way as the Monitor directory.
    ''' </summary>
    <WebMethod> _
    Public Function GetTemporaryDirectory() As String
        Return SDK.Misc.FileSystem.FixAbsolutePath(Utility.GetTempPath(), SDK.Misc.Server.GetCurrentOperatingSystem)
    End Function

    ''' <summary>
    ''' Returns the id of the process hosting this web service.
    ''' </summary>
    <WebMethod> _
    Public Function GetMonitorPID() As Integer
        Return Process.GetCurrentProcess().Id
    End Function

    <WebMethod> _
    Public Function GetConfigUtilitySettings() As String
        Try
            Dim oXmlField As XmlField = New XmlField()
            ' A missing config.xml gives the string form of an empty XmlField rather than an
            ' error.
            If IO.File.Exists(Path.Combine(Utility.GetSettingsPath("ThisServer"), "config.xml")) Then
                oXmlField.LoadFromFile(Path.Combine(Utility.GetSettingsPath("ThisServer"), "config.xml"))
            End If
            Return oXmlField.ToString()
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try
    End Function

    <WebMethod()>
    Public Sub SetConfigUtilitySettings(ByVal settings As String)
        Try
            Dim oXmlField As XmlField = New XmlField()
            ' Invalid XML throws here, before SaveToFile, so the existing config.xml stays as it
            ' was.
            oXmlField.LoadXml(settings)
            oXmlField.SaveToFile(Path.Combine(Utility.GetSettingsPath("ThisServer"), "config.xml"))
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' As with the config utility settings, a missing control.xml returns an empty XmlField string.
    ''' </summary>
    <WebMethod()>
    Public Function GetOverrideSettings() As String
        Try
            Dim oXmlField As XmlField = New XmlField()
            If IO.File.Exists(OverrideSettingsFile) Then
                oXmlField.LoadFromFile(OverrideSettingsFile)
            End If
            Return oXmlField.ToString()
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try

    End Function

    <WebMethod()>
    Public Sub SetOverrideSettings(ByVal settings As String)
        Try
            Dim oXmlField As XmlField = New XmlField()
            ' Parsing comes before saving, so malformed input never overwrites control.xml.
            oXmlField.LoadXml(settings)
            oXmlField.SaveToFile(OverrideSettingsFile)
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try

    End Sub

    ' Used to retrieve MacAddress
    Private Function GetMacAddress() As String

        Dim mo As ManagementObject
        Dim moc As ManagementObjectSearcher
        Dim returnValue As String = String.Empty

        Try

            ' On Windows it reads the MAC address of the first adapter the WMI query returns with
            ' a MacAddress value. Elsewhere it returns a new random GUID on each call. Any error
            ' leaves the value reached so far, which is empty when the error comes first.
            If SDK.Misc.Server.GetCurrentOperatingSystem = SDK.Objects.OperatingSystem.Windows Then
                Dim query As ObjectQuery = Nothing
                moc = Nothing
                query = New ObjectQuery(
            "select * From Win32_NetworkAdapterConfiguration where DefaultIPGateway<>'null'")
                moc = New ManagementObjectSearcher(query)

                mo = Nothing
                ' Exit For keeps the first match in mo, so that object is the one disposed below.
                For Each mo In moc.Get()
                    If mo("MacAddress") IsNot Nothing Then
                        returnValue = CType(mo("MacAddress"), String)

                        Exit For
                    End If
                Next

                If Not moc Is Nothing Then
                    moc.Dispose()
                End If

                If Not mo Is Nothing Then
                    mo.Dispose()
                End If
            Else
                returnValue = System.Guid.NewGuid.ToString
            End If


        Catch ex As Exception

        End Try

        Return returnValue

    End Function

    <WebMethod()>
    Public Function GetServerIps() As [String]()
        ' Loopback is seeded first, so it is in the result even when DNS does not return it.
        Dim ips As New List(Of String)(New String() {"127.0.0.1"})
        Dim addressStr As String
        Dim address As IPAddress
        For Each address In Dns.GetHostEntry(Dns.GetHostName()).AddressList
            addressStr = address.ToString()
            If addressStr = String.Empty Then
                Continue For
            End If

            If address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                ' IPv4 address                                
                If Not ips.Contains(addressStr) Then
                    ips.Add(addressStr)
                End If
            Else
                ' IPv6 address
                If addressStr.IndexOf("%") <> -1 Then
                    ' The scope id after "%" is cut off, so "fe80::1%4" becomes "fe80::1" and
                    ' matches the same address seen through the other source.
                    addressStr = addressStr.Substring(0, addressStr.IndexOf("%"))
                End If

                If Not ips.Contains(addressStr) Then
                    ips.Add(addressStr)
                End If
            End If
        Next address


        ' try to get more ips if some are not returned by dns
        Try
            ' Interface enumeration errors are ignored so the DNS results are still returned; a
            ' DNS failure above is not caught and reaches the caller unwrapped.
            For Each adapter As NetworkInformation.NetworkInterface In NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                For Each address1 As NetworkInformation.UnicastIPAddressInformation In adapter.GetIPProperties().UnicastAddresses
                    addressStr = address1.Address.ToString()
                    If addressStr = String.Empty Then
                        Continue For
                    End If

                    If address1.Address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                        ' IPv4 address                                
                        If Not ips.Contains(addressStr) Then
                            ips.Add(addressStr)
                        End If
                    Else
                        ' IPv6 address
                        If addressStr.IndexOf("%") <> -1 Then
                            addressStr = addressStr.Substring(0, addressStr.IndexOf("%"))
                        End If

                        If Not ips.Contains(addressStr) Then
                            ips.Add(addressStr)
                        End If
                    End If
                Next address1
            Next
        Catch
        End Try

        Return ips.ToArray()
    End Function

    ''' <summary>
    ''' Runs the given executable with the given arguments, blocks until it exits and returns its
    ''' exit code.
    ''' </summary>
    <WebMethod()> _
    Public Function StartProcess(ByVal exe As String, ByVal arguments As String) As Integer
        Try
            Using myProcess = New Process()
                myProcess.StartInfo.FileName = exe
                myProcess.StartInfo.Arguments = arguments
                ' The working directory is the executable's own folder; for a bare file name
                ' GetDirectoryName returns an empty string and the current directory is used
                ' instead.
                myProcess.StartInfo.WorkingDirectory = System.IO.Path.GetDirectoryName(exe)
                myProcess.Start()
                myProcess.WaitForExit()
                Return myProcess.ExitCode
            End Using
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try
    End Function


    ''' <summary>
    ''' Runs script on the engine built from engineId with a fresh credentials object and returns
    ''' the engine's Execute result as an integer.
    ''' </summary>
    <WebMethod()> _
    Public Function ExecuteScript(ByVal script As String, ByVal engineId As Integer) As Integer
        Try
            'get the script engine.
            Dim engineObject As New ScriptEngine(engineId)
            Dim engine As SolneZa.SDK.Scripting.Engines.IScriptingEngine = engineObject.CreateInstance
            'set the script
            engine.SetScript(script)
            ' Engine output is routed to WriteDebugLog for the length of this call.
            AddHandler engine.OutputReceived, AddressOf WriteDebugLog
            Return engine.Execute(New SDK.Security.Credentials())
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try
    End Function

    ''' <summary>
    ''' A script variable passed as a name and a value of any type the SOAP serializer can carry.
    ''' </summary>
    <Serializable()> _
    Public Structure ScriptVariable
        Public Name As String
        Public Value As Object
    End Structure

    ''' <summary>
    ''' A script variable whose value is JSON text. Type optionally names the .NET type to
    ''' deserialize into.
    ''' </summary>
    <Serializable()> _
    Public Structure JsonSerializedScriptVariable
        Public Name As String
        Public Value As String
        Public Type As String
    End Structure

    <WebMethod(MessageName:="ExecuteScriptWithVariables")> _
    Public Function ExecuteScript(ByVal script As String, ByVal engineId As Integer, ByVal variables As ScriptVariable()) As Integer
        Try
            'get the script engine.
            Dim engineObject As New ScriptEngine(engineId)
            Dim engine As SolneZa.SDK.Scripting.Engines.IScriptingEngine = engineObject.CreateInstance

            'set the script
            engine.SetScript(script)

            ' Variables are added after SetScript and before Execute. A Nothing array makes For
            ' Each throw, which is returned as a RemoteException.
            For Each var As ScriptVariable In variables
                engine.AddVariable(var.Name, var.Value)
            Next

            AddHandler engine.OutputReceived, AddressOf WriteDebugLog
            Return engine.Execute(New SDK.Security.Credentials())
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try
    End Function

    <WebMethod(MessageName:="ExecuteScriptWithJsonVariables")> _
    Public Function ExecuteScript(ByVal script As String, ByVal engineId As Integer, ByVal variables As JsonSerializedScriptVariable()) As Integer
        Try
            'get the script engine.
            Dim engineObject As New ScriptEngine(engineId)
            Dim engine As SolneZa.SDK.Scripting.Engines.IScriptingEngine = engineObject.CreateInstance

            'set the script
            engine.SetScript(script)

            For Each var As JsonSerializedScriptVariable In variables
                ' With no Type, Newtonsoft returns its own token or primitive objects. For
                ' example, Value "42" with Type "System.Int32" gives an Integer 42 instead.
                If String.IsNullOrEmpty(var.Type) Then
                    engine.AddVariable(var.Name, Newtonsoft.Json.JsonConvert.DeserializeObject(var.Value))
                Else
                    ' throwOnError True makes an unknown type name fail the whole call. Types
                    ' outside the core library generally need an assembly-qualified name for
                    ' Type.GetType to find them.
                    Dim t As Type = Type.GetType(var.Type, True)
                    engine.AddVariable(var.Name, Newtonsoft.Json.JsonConvert.DeserializeObject(var.Value, t))
                End If
            Next

            AddHandler engine.OutputReceived, AddressOf WriteDebugLog
            Return engine.Execute(New SDK.Security.Credentials())
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try
    End Function

    Private Sub WriteDebugLog(ByVal message As String)
        Utility.IsDebugEnabled()
    End Sub


    ''' <summary>
    ''' One row of the non-master resource pool query, used to look up an override server's OS and
    ''' enable flag.
    ''' </summary>
    Private Structure ServerRecord
        Public ServerId As Integer
        Public ServerOperatingSystem As SDK.Objects.OperatingSystem
        Public IsEnabled As Boolean
    End Structure

    ' ExecuteSql
    <WebMethod()> _
    Public Function ExecuteSql(ByVal sql As String) As DataTable
        ' A new provider is made for each call and is disconnected and disposed in Finally, even
        ' when the query fails.
        Dim ex As IDatabaseProvider = DatabaseManager.CreateDatabaseManager
        Try
            Return ex.Execute(sql)
        Catch expArg As Exception
            Throw New RemoteException(expArg)
        Finally
            ex.Disconnect()
            ex.Dispose()
            ex = Nothing
        End Try
    End Function


    ' ExecuteSqlNonQuery
    <WebMethod()> _
    Public Function ExecuteSqlNonQuery(ByVal sql As String) As Integer
        ' Returns the provider's ExecuteNonQuery result and releases the provider the same way as
        ' ExecuteSql.
        Dim ex As IDatabaseProvider = DatabaseManager.CreateDatabaseManager
        Try
            Return ex.ExecuteNonQuery(sql)
        Catch expArg As Exception
            Throw New RemoteException(expArg)
        Finally
            ex.Disconnect()
            ex.Dispose()
            ex = Nothing
        End Try
    End Function


    ' ExecuteSqlResultAsString
    <WebMethod()> _
    Public Function ExecuteSqlResultAsString(ByVal sql As String) As String
        ' Errors come from ExecuteSql already wrapped as RemoteException; the table is disposed
        ' after serializing.
        Using dtResults As DataTable = ExecuteSql(sql)
            Dim writer As New StringWriter
            Try
                ' WriteSchema puts the column definitions in the XML, so the receiver can rebuild
                ' the table with its types.
                dtResults.WriteXml(writer, XmlWriteMode.WriteSchema)
                Return writer.ToString
            Finally
                writer.Dispose()
            End Try
        End Using
    End Function


    ' ExecuteSqlResultAsBase64String
    <WebMethod()> _
    Public Function ExecuteSqlResultAsBase64String(ByVal sql As String) As String
        ' Same XML as ExecuteSqlResultAsString, then Base64-encoded.
        Using dtResults As DataTable = ExecuteSql(sql)
            Dim writer As New StringWriter
            Try
                dtResults.WriteXml(writer, XmlWriteMode.WriteSchema)
                ' Encoding.Default is the system's ANSI code page, so the receiver has to decode
                ' with that same code page to get the characters back.
                Return Convert.ToBase64String(System.Text.Encoding.Default.GetBytes(writer.ToString))
            Finally
                writer.Dispose()
            End Try
        End Using
    End Function


    ' SetSolneZaAffinityAndPriority
    <WebMethod()> _
    Public Sub SetSolneZaAffinityAndPriority(ByVal affinity As Long, ByVal priority As Integer, ByVal numaNode As Integer)

        Dim AllCPUs As Long
        Dim num As Integer
        Dim thisPriority As ProcessPriorityClass
        Try

            ' If CPUs = 0 then this is a MultiCPU affinity determination
            If affinity = 0 Then
                ' With affinity 0, a mask covering every processor is built. For 4 processors the
                ' loop adds 1, 2, 4 and 8, giving 15 (0xF).
                AllCPUs = 0
                For num = 1 To SDK.Objects.Server.GetServerFromCache(MonitorConfiguration.ThisServerId).NumberOfProcessors
                    If AllCPUs = 0 Then
                        AllCPUs = 1
                    Else
                        AllCPUs = AllCPUs * 2
                    End If

                    affinity = affinity + AllCPUs
                Next
            End If

            ' The integer is cast directly to ProcessPriorityClass; for example, 32 is stored
            ' below as "Normal".
            thisPriority = CType(priority, ProcessPriorityClass)

            ' save app configs
            Dim settings As System.Configuration.Configuration
            ' The same three keys are written to both the Monitor and the helper configuration
            ' files, so both read the same values when they start.
            settings = ConfigurationManager.OpenExeConfiguration(Path.Combine(Utility.AppSettings("ConfigPath"), Utility.MonitorConfigFile))
            settings.AppSettings.Settings.Remove("Affinity")
            settings.AppSettings.Settings.Remove("Priority")
            settings.AppSettings.Settings.Remove("NumaNode")
            settings.AppSettings.Settings.Add("Affinity", CType(affinity, String))
            settings.AppSettings.Settings.Add("Priority", thisPriority.ToString)
            settings.AppSettings.Settings.Add("NumaNode", CType(numaNode, String))
            settings.Save()

            ' save app configs
            Dim settingsHelper As System.Configuration.Configuration
            settingsHelper = ConfigurationManager.OpenExeConfiguration(Path.Combine(Utility.AppSettings("ConfigPath"), Utility.MonitorHelperConfigFile))
            settingsHelper.AppSettings.Settings.Remove("Affinity")
            settingsHelper.AppSettings.Settings.Remove("Priority")
            settingsHelper.AppSettings.Settings.Remove("NumaNode")
            settingsHelper.AppSettings.Settings.Add("Affinity", CType(affinity, String))
            settingsHelper.AppSettings.Settings.Add("Priority", thisPriority.ToString)
            settingsHelper.AppSettings.Settings.Add("NumaNode", CType(numaNode, String))
            settingsHelper.Save()

            ' change affinity of current process (easy)
            Dim proc As Process = Process.GetCurrentProcess()

            ' Priority is set on this process on every OS; affinity depends on the branch below.
            proc.PriorityClass = thisPriority

            Select Case SDK.Misc.Server.GetCurrentOperatingSystem
                Case SDK.Objects.OperatingSystem.Windows

                    ' The mask is applied as a process-wide processor affinity.
                    proc.ProcessorAffinity = CType(affinity, IntPtr)

                    ' A negative numaNode skips the group step. Otherwise numaNode is used as the
                    ' processor group and applies only to the current thread.
                    If numaNode >= 0 Then
                        ' set numa affinity
                        Dim oldAffinity As New SolneZa.Helper.LogicalProcessorInformation._GROUP_AFFINITY
                        oldAffinity.Reserved = New UInt16(2) {}

                        Dim newAffinity As New SolneZa.Helper.LogicalProcessorInformation._GROUP_AFFINITY
                        newAffinity.Group = CType(numaNode, UInt16)
                        ' Mask 1 with the group set from numaNode selects only the first logical
                        ' processor in that group.
                        newAffinity.Mask = New UIntPtr(1UL)
                        newAffinity.Reserved = New UInt16(2) {}

                        SolneZa.Helper.LogicalProcessorInformation.SetThreadGroupAffinity(SolneZa.Helper.LogicalProcessorInformation.GetCurrentThread(), newAffinity, oldAffinity)
                    End If

                    ' The same settings, NUMA node included, are forwarded to the service manager
                    ' when it is running.
                    If Utility.IsServiceManagerRunning() Then
                        SDK.Remote.ServiceManager.GetInstance().SetServiceManagerAffinityAndPriority(affinity, thisPriority, numaNode)
                    End If

                Case SDK.Objects.OperatingSystem.Linux
                    ' taskset is looked for in /usr/bin and then /bin. If neither exists, the
                    ' affinity step is skipped but the service manager is still updated.
                    Dim taskset As String = "/usr/bin/taskset"
                    If Not System.IO.File.Exists(taskset) Then
                        taskset = "/bin/taskset"
                    End If

                    If System.IO.File.Exists(taskset) Then

                        ' This process and, when its pid file holds a number, the helper process
                        ' both get the same mask.
                        Dim pids As New List(Of Integer)
                        pids.Add(proc.Id)

                        Dim helperpidfilename As String = IO.Path.Combine(Utility.AppSettings("ConfigPath"), Utility.MonitorHelperPidFile)
                        If System.IO.File.Exists(helperpidfilename) Then
                            Dim helperpid As String = SDK.Misc.FileSystem.ReadAllText(helperpidfilename)
                            If IsNumeric(helperpid) Then
                                pids.Add(helperpid)
                            End If
                        End If

                        For Each pid As Integer In pids
                            ' The mask is formatted with Utility.HexFormat before being handed to
                            ' taskset.
                            Dim args As String = String.Format("-a -p {0} {1}", affinity.ToString(Utility.HexFormat), pid)
                            If SDK.Misc.Linux.TaskSetSupportsAllTasks() Then
                                ' Substring(2) removes the leading "-a", so "-a -p ff 1234"
                                ' becomes "-w -a -p ff 1234".
                                args = "-w -a" & args.Substring(2)
                            End If

                            ' Each taskset run finishes before the next pid is handled.
                            System.Diagnostics.Process.Start(taskset, args).WaitForExit()

                            ' The priority of the helper is set here because this process's
                            ' priority was already set above; failures on the helper are ignored.
                            If pid <> proc.Id Then
                                Try
                                    System.Diagnostics.Process.GetProcessById(pid).PriorityClass = thisPriority
                                Catch
                                End Try
                            End If
                        Next
                    End If

                    If Utility.IsServiceManagerRunning() Then
                        ' Unlike the Windows branch, no NUMA node is forwarded here.
                        SDK.Remote.ServiceManager.GetInstance().SetServiceManagerAffinityAndPriority(affinity, thisPriority)
                    End If

                Case Else
                    Throw New NotImplementedException(SDK.Misc.Server.GetCurrentOperatingSystem.ToString)
            End Select

        Catch expArg As Exception
            LogManager.WriteError(expArg)
            ' The error is logged here first and then wrapped with the extra False argument.
            Throw New RemoteException(expArg, False)
        End Try
    End Sub


    ' ClearCache
    <WebMethod()> _
    Public Sub ClearCache(ByVal cacheSection As String)
        Cache.ClearCache(cacheSection)
    End Sub


    ' GetDownloadUrl
    <WebMethod()> _
    Public Function GetDownloadUrl(ByVal filePath As String, ByVal secureConnection As Boolean) As String
        ' The file path is stored as XML under a new GUID key, and the returned URL carries only
        ' that key.
        Dim xmlParams = New XmlField()
        xmlParams("FilePath") = filePath

        Dim globalSolneZa = MonitorConfiguration.ThisServer
        Dim key As String
        key = Guid.NewGuid.ToString()
        Dim isSecure As Boolean
        ' HTTPS is used only when it is requested and StandardPort is above 0; otherwise the link
        ' is plain HTTP.
        isSecure = globalSolneZa.StandardPort > 0 AndAlso secureConnection

        Dim downloadUrl As String
        downloadUrl = String.Format("{0}://{1}:{2}{3}/Download.aspx?key={4}", IIf(isSecure, "https", "http"), SDK.Misc.Server.GetIpHostname(globalSolneZa.ServerId, globalSolneZa.PrimaryIp), IIf(isSecure, globalSolneZa.SecurePort, globalSolneZa.StandardPort), globalSolneZa.MonitorVirtualDirectory, key)
        ' The parameters are stored under the key before the URL is returned, so the link already
        ' resolves when the caller gets it.
        StorePageParameter(key, xmlParams.ToString)
        Return downloadUrl
    End Function


    ' This is called by IUserActivity to write a log of a user's activity.
    <WebMethod()> _
    Public Sub WriteUserActivity(ByVal logPrefix As String, ByVal userName As String, ByVal clientIP As String, ByVal path As String, ByVal action As String)

        ' Passes all five values straight to the log manager without checking them.
        LogManager.WriteUserActivity(logPrefix, userName, clientIP, path, action)
    End Sub

    ' Send an email
    <WebMethod()> _
    Public Sub SendMail(ByVal xmlMessage As String, ByVal mailConfigUserId As Integer)
        Try
            ' The XML must deserialize into a mail message object, or the call fails with a
            ' RemoteException.
            Dim message As SDK.Mail.MailMessage = SDK.Misc.ObjectXml.XmlToObject(xmlMessage, GetType(SDK.Mail.MailMessage))
            ' Sending settings come from the mail configuration loaded for mailConfigUserId.
            message.Send(New SDK.Mail.MailConfig(mailConfigUserId))
        Catch ex As Exception
            Throw New RemoteException(ex)
        End Try
    End Sub

End Class
