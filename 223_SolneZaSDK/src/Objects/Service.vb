' Represents one row of gsp_Services, read through a join with gsp_Servers and gsp_Users, so each
' loaded object also carries the owner's Username and the ServerName. It controls the matching
' service on its host through that server's ServiceManagerService. Property setters validate
' values and store them in the ObjectBase row, and PreSave removes the two joined columns before
' the row is saved. Status, Start, Stop and Restart share the _serviceStatus field and one shared
' cache entry per ServiceId, which IsInCache and StatusFromCache read. Configure writes a
' service.manifest file on the host, and ServiceStatusInfo converts status records to and from the
' service-manager web reference type.
Imports System
Imports System.Data
Imports SolneZa.SDK.Web
Imports SolneZa.Interfaces
Imports SolneZa.Interfaces.Database

Namespace Objects
''' <summary>
''' Every status and command member finds the host with Server.GetServerFromCache(ServerId) and
''' addresses the service by ServiceId, so both must be set before any of them runs.
''' </summary>
Public Class Service
    Inherits ObjectBase

    ' Cache key for Service status
    Public Shared ReadOnly StatusCacheKey As String = "SolneZa.SDK." & GetType(Service).ToString() & ".{0}.Status"

    ''' <summary>
    ''' The structure's default value has Initialized = False, which Status treats as not fetched
    ''' yet; ClearServiceStatus puts this state back.
    ''' </summary>
    Private _serviceStatus As ServiceStatusInfo = Nothing
    ''' <summary>
    ''' These two fields keep the joined display values once read, so the values survive after
    ''' PreSave removes their columns from ObjectData.
    ''' </summary>
    Private _userName As String = String.Empty
    Private _serverName As String = String.Empty

#Region "Constructors"

    ''' <summary>
    ''' Builds an unsaved object whose queries select from gsp_Services, gsp_Servers and gsp_Users;
    ''' the two WHERE entries below compare table columns with each other, and that comparison is
    ''' what links the three tables.
    ''' </summary>
    Public Sub New()
        ' Setup defaults
        MaxGeneratedId = 9999999

        ' Table Info
        TableName = "gsp_Services"
        ' Split with no arguments splits on whitespace, so this yields the one-element key array
        ' containing "ServiceId".
        KeyColumns = "ServiceId".Split()

        ' Add default values
        SetValue("ServiceId", -1)

        ' Sort column
        DefaultSortColumn = "ServiceId"

        ' New object
        RowStatus = RowStatus.New

        ' Setup FROM and JOIN tables
        SelectTables.Add("gsp_Services")
        SelectTables.Add("gsp_Servers")
        SelectTables.Add("gsp_Users")
        SelectColumns.Add("*")
        ' Username and ServerName are selected under fixed names next to *, and those are the
        ' column names that UserName, ServerName and PreSave look for.
        SelectColumns.Add("Username", SqlFunction.None, "Username")
        SelectColumns.Add("ServerName", SqlFunction.None, "ServerName")
        ' TableEqual makes the right-hand side a column reference, giving gsp_Servers.ServerId =
        ' gsp_Services.ServerId rather than a comparison with a literal string.
        SelectWhere.Add("gsp_Servers.ServerId", ColumnOperator.TableEqual, "gsp_Services.ServerId")
        SelectWhere.Add("gsp_Users.UserId", ColumnOperator.TableEqual, "gsp_Services.UserId")

        ' Columns to exclude in the AddAllValues method
        ExcludeReplaceProperties = "|ServiceManagerScripts|Status|".Split("|".ToCharArray())
    End Sub

    ''' <summary>
    ''' Loads an existing service. ValidateKeys runs before Find, and a missing row raises
    ''' ObjectNotFoundException instead of leaving an empty object.
    ''' </summary>
    Public Sub New(ByVal serviceId As Integer)
        ' MyClass calls this class's own parameterless constructor, so the table, join and default
        ' setup are in place before the key is overwritten.
        MyClass.New()

        ' Set the values
        SetValue("ServiceId", serviceId)

        ' Find
        ValidateKeys()
        If Find() = False Then
            Throw New ObjectNotFoundException(Resources.Objects.Service.Message_ServiceNotFoundFormat(serviceId))
        End If
    End Sub

#End Region

#Region "Public Properties"

    Public Property ServiceId() As Integer
        Get
            Return GetIntegerValue("ServiceId", 0)
        End Get
        Set(value As Integer)
            SetValue("ServiceId", value)
        End Set
    End Property

    Public Property UserPackageId() As Integer
        Get
            Return GetIntegerValue("UserPackageId", 0)
        End Get
        Set(value As Integer)
            ' Zero is accepted; only negative package ids are rejected.
            If value < 0 Then Throw New ArgumentOutOfRangeException("UserPackageId")

            SetValue("UserPackageId", value)
        End Set
    End Property

    Public Property ServerId() As Integer
        Get
            Return GetIntegerValue("ServerId", 0)
        End Get
        Set(value As Integer)
            SetValue("ServerId", value)
        End Set
    End Property

    Public ReadOnly Property ServerName() As String
        Get
            ' The joined column is read once and kept in _serverName. When the column is absent,
            ' as after PreSave removed it, the kept value is returned, or an empty string if it
            ' was never read.
            If ObjectData.Columns.Contains("ServerName") Then
                If String.IsNullOrEmpty(_serverName) Then
                    _serverName = GetStringValue("ServerName")
                End If
                Return _serverName
            Else
                Return _serverName
            End If
        End Get
    End Property

    Public Property UserId() As Integer
        Get
            Return GetIntegerValue("UserId")
        End Get
        Set(value As Integer)
            ' Values of 0 and below are rejected, so any user id set through this property is at
            ' least 1.
            If value < 1 Then
                Throw New ArgumentOutOfRangeException("Cannot assign service to system user.", String.Format("Value cannot be < 1. Value: {0}", value))
            End If
            SetValue("UserId", value)
        End Set
    End Property

    Public Property UserName() As String
        Get
            ' A non-empty value assigned through the setter takes precedence over the joined
            ' column from then on; after UserName = "ops", the getter returns "ops" whatever
            ' Username holds.
            If ObjectData.Columns.Contains("Username") Then
                If String.IsNullOrEmpty(_userName) Then
                    _userName = GetStringValue("Username")
                End If
                Return _userName
            Else
                Return _userName
            End If
        End Get
        Set(value As String)
            _userName = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return GetStringValue("ServiceName")
        End Get

        Set(value As String)
            ' Longer names are cut to their first 100 characters; a 130-character value keeps
            ' characters 0 to 99 and drops the last 30.
            If value.Length > 100 Then
                value = value.Substring(0, 100)
            End If

            SetValue("ServiceName", value)
        End Set
    End Property

    Public Property Executable() As String
        Get
            Return GetStringValue("Executable")
        End Get
        Set(value As String)
            ' Both null and empty are rejected here, unlike CommandLineArguments and
            ' WorkingDirectory, which store Nothing as an empty string.
            If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException("Executable")
            SetValue("Executable", value)
        End Set
    End Property

    Public Property CommandLineArguments() As String
        Get
            Return GetStringValue("CommandLineArguments")
        End Get
        Set(value As String)
            If value Is Nothing Then value = String.Empty
            SetValue("CommandLineArguments", value)
        End Set
    End Property

    Public Property WorkingDirectory() As String
        Get
            Return GetStringValue("WorkingDirectory")
        End Get
        Set(value As String)
            If value Is Nothing Then value = String.Empty
            SetValue("WorkingDirectory", value)
        End Set
    End Property

    Public Property RootDirectory() As String
        Get
            Return GetStringValue("RootDirectory")
        End Get
        Set(value As String)
            If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException("RootDirectory")
            SetValue("RootDirectory", value)
        End Set
    End Property

    Public Property Startup() As ServiceStartup
        Get
            ' Stored as the enum's integer value, with ServiceStartup.Disabled passed as the
            ' default to GetIntegerValue.
            Return CType(GetIntegerValue("Startup", ServiceStartup.Disabled), ServiceStartup)
        End Get
        Set(value As ServiceStartup)
            ' Assigning to an Integer local converts the enum to its underlying number, which is
            ' the form the column stores.
            Dim enumValue As Integer = value
            SetValue("Startup", enumValue)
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
            ' -1 is passed as the default when NumaNode is read.
            Return GetIntegerValue("NumaNode", -1)
        End Get
        Set(value As Integer)
            SetValue("NumaNode", value)
        End Set
    End Property

    Public Property Priority() As ProcessPriorityClass
        Get
            Return CType(GetIntegerValue("Priority", ProcessPriorityClass.Normal), ProcessPriorityClass)
        End Get
        Set(value As ProcessPriorityClass)
            Dim enumValue As Integer = value
            SetValue("Priority", enumValue)
        End Set
    End Property

    ''' <summary>
    ''' Returns the held status once fetched; otherwise it asks the host's service manager, keeps
    ''' the result in _serviceStatus and updates the shared cache entry. On any failure it logs the
    ''' error (a ThreadAbortException is not logged), removes the cache entry and returns an Unknown
    ''' status without changing _serviceStatus, so the next read asks the host again.
    ''' </summary>
    Public ReadOnly Property Status() As ServiceStatusInfo
        Get
            Dim cacheKey As String = String.Format(StatusCacheKey, ServiceId)

            Try
                ' The server lookup runs on every read, even when a status is already held, so an
                ' exception here turns a held status into the Unknown result.
                Dim server As Server = Server.GetServerFromCache(ServerId)

                If _serviceStatus.Initialized = False Then
                    _serviceStatus =
                        New ServiceStatusInfo(
                            server.ServiceManagerService.GetStatus(ServiceId))

                    ' Only Running and Uninstalled results are cached; any other state removes the
                    ' entry, so IsInCache and StatusFromCache no longer report an older state.
                    If _serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Or
                        _serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Uninstalled Then
                        Cache.StoreToCache(cacheKey, _serviceStatus)
                    Else
                        Cache.DeleteValueFromCache(cacheKey)
                    End If
                End If

                Return _serviceStatus

            Catch tae As Threading.ThreadAbortException
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try

            ' Reached only after an exception, because the Try block returns on success.
            Cache.DeleteValueFromCache(cacheKey)
            Return GetUnknownServiceStatusInfo(ServiceId)
        End Get
    End Property

    Public ReadOnly Property IsInCache() As Boolean
        Get
            ' Looks only at the shared cache and never contacts the host.
            Return Cache.GetFromCache(String.Format(StatusCacheKey, ServiceId)) IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property StatusFromCache() As ServiceStatusInfo
        Get
            ' A cached status, possibly stored by another Service instance with the same
            ' ServiceId, is returned as it is; on a miss the live Status property decides, which
            ' may call the host.
            Dim status As Object = Cache.GetFromCache(String.Format(StatusCacheKey, ServiceId))
            If status Is Nothing Then
                Return Me.Status
            Else
                Return DirectCast(status, ServiceStatusInfo)
            End If
        End Get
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
            ' Active is passed as the default when BillingStatus is read.
            Return CType(GetIntegerValue("BillingStatus", Objects.BillingStatus.Active), BillingStatus)
        End Get
        Set(value As BillingStatus)
            Dim enumValue As Integer = value
            SetValue("BillingStatus", enumValue)
        End Set
    End Property

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Builds the status returned when the host cannot be asked: status Unknown, a fixed start
    ''' time, zero process id and metrics, and empty text. Its Initialized field is True, because
    ''' the constructor always sets it.
    ''' </summary>
    Public Shared Function GetUnknownServiceStatusInfo(ByVal serviceId As Integer) As ServiceStatusInfo
        Return New ServiceStatusInfo(serviceId, New DateTime(1900, 1, 1), SolneZa.Interfaces.Server.ServiceStatus.Unknown, 0, String.Empty, String.Empty, String.Empty, False, 0, 0, 0)
    End Function

    ''' <summary>
    ''' Copies Username and ServerName into the private fields and then removes those joined columns
    ''' from ObjectData, so the save does not include them, while UserName and ServerName keep
    ''' returning the values read earlier.
    ''' </summary>
    Protected Overrides Function PreSave() As Boolean

        If ObjectData.Columns.Contains("Username") Then
            If String.IsNullOrEmpty(_userName) Then
                _userName = GetStringValue("Username")
            End If
            ObjectData.Columns.Remove("Username")
        End If

        If ObjectData.Columns.Contains("ServerName") Then
            If String.IsNullOrEmpty(_serverName) Then
                _serverName = GetStringValue("ServerName")
            End If
            ObjectData.Columns.Remove("ServerName")
        End If

        Return MyBase.PreSave()
    End Function

    ''' <summary>
    ''' Lists the services visible to the caller. In a web request with a logged-in user, a User
    ''' sees services with their own UserId, and a SubAdmin whose OwnerId is not 2 sees that owner's
    ''' services. Every other case, including calls outside the web, applies no filter.
    ''' </summary>
    Public Shared Function GetServices() As ObjectList

        Dim wl As New SolneZa.Interfaces.Database.WhereList()
        Dim ol As New ObjectList()
        ' This instance only supplies the table, join and column setup that GetObjectList uses.
        Dim so As New Service()

        If Utility.IsWebEnvironment AndAlso Session.IsAuthenticated Then
            If Session.GetCurrentUser.UserType = UserType.User Then
                wl.Add("UserId", Session.GetCurrentUser.UserId)
            ElseIf Session.GetCurrentUser.UserType = UserType.SubAdmin _
                And Session.GetCurrentUser.OwnerId <> 2 Then
                wl.Add("UserId", Session.GetCurrentUser.OwnerId)
            End If
        End If
        Return so.GetObjectList(wl)
    End Function

    Public Shared Function GetServicesByServerId(serverId As Integer) As ObjectList

        Dim wl As New SolneZa.Interfaces.Database.WhereList()
        Dim ol As New ObjectList()
        Dim so As New Service()

        ' Qualified with gsp_Servers because ServerId exists both there and in gsp_Services, which
        ' the join compares.
        wl.Add("gsp_Servers.ServerId", serverId)
        ' The same per-user filter as in GetServices is added on top of the server filter.
        If Utility.IsWebEnvironment AndAlso Session.IsAuthenticated Then
            If Session.GetCurrentUser.UserType = UserType.User Then
                wl.Add("UserId", Session.GetCurrentUser.UserId)
            ElseIf Session.GetCurrentUser.UserType = UserType.SubAdmin _
                And Session.GetCurrentUser.OwnerId <> 2 Then
                wl.Add("UserId", Session.GetCurrentUser.OwnerId)
            End If
        End If
        Return so.GetObjectList(wl)
    End Function

    ''' <summary>
    ''' Resolves the current request's service from the srvid query value and keeps it in
    ''' PageLoadVariables, so later calls in the same request reuse one object. A missing or
    ''' non-numeric srvid returns Nothing and stores nothing, and a numeric id with no row throws
    ''' ObjectNotFoundException from the constructor.
    ''' </summary>
    Public Shared Function GetSelectedService() As Service
        Dim pageLoadVariables As Hashtable = Utility.PageLoadVariables
        If pageLoadVariables("SelectedService") Is Nothing Then
            Dim svrId As String = System.Web.HttpContext.Current.Request.QueryString("srvid")
            If svrId IsNot Nothing AndAlso IsNumeric(svrId) = True Then

                Dim service As New Service(CInt(svrId))
                pageLoadVariables("SelectedService") = service

                ' Also fills SelectedUser when none is chosen yet. It reuses the session user
                ' object when that user owns the service, and otherwise loads the owner.
                If User.GetSelectedUser() Is Nothing Then
                    If Session.IsAuthenticated AndAlso service.UserId = Session.GetCurrentUser.UserId Then
                        pageLoadVariables("SelectedUser") = Session.GetCurrentUser()
                    Else
                        pageLoadVariables("SelectedUser") = New User(service.UserId)
                    End If
                End If

                Return service
            Else
                Return Nothing
            End If
        Else
            Return DirectCast(pageLoadVariables("SelectedService"), Service)
        End If
    End Function

#End Region

#Region "Command Methods"

    ''' <summary>
    ''' Configures the service with the information in the SolneZa.SDK
    ''' </summary>
    ''' <param name="scripts">Array of scripts configured for this service (or null)</param>
    ''' <param name="additionalValues">The additionalValues parameter is here for backwards compatibility. Please do not use.</param>
    Public Sub Configure(ByVal owner As String, ByVal friendlyName As String, ByVal description As String, ByVal interactWithDesktop As Boolean, ByVal startOnCPU0 As Boolean, ByVal stopDelay As Integer, ByVal ip As String, ByVal ports As List(Of Integer), ByVal managedInput As Boolean, ByVal managedOutput As Boolean, ByVal stopCommands As String, ByVal stopCommandsWait As Integer, ByVal scripts As ServiceManagerScript(), ByVal additionalValues As SDK.Database.XmlField)

        Dim server As Server = Server.GetServerFromCache(ServerId)
        ' With a separator of \ and ServiceId 42, the two paths become \Services\42 and
        ' \Services\42\service.manifest; the inner separators are always backslashes.
        Dim servicePath As String = String.Format("{0}Services\{1}", server.FileSystemDirectorySeparator, ServiceId)
        Dim serviceConfigPath As String = String.Format("{0}Services\{1}\service.manifest", server.FileSystemDirectorySeparator, ServiceId)

        ' Create the service directory if it doesn't exist already
        If Not server.FileSystemService.DirectoryExists(servicePath) Then
            server.FileSystemService.CreateDirectory(servicePath)
        End If

        ' Delete the old configuration file
        Try
            ' Failures while removing the old manifest are ignored; CreateTextFile at the end
            ' writes the new one either way.
            If server.FileSystemService.FileExists(serviceConfigPath) Then
                server.FileSystemService.DeleteFile(serviceConfigPath)
            End If
        Catch
        End Try

        Dim roleId As Integer = 0

        ' The global skip flag is saved and restored in Finally, so the owner lookup runs without
        ' security checks and the flag returns to its earlier value afterwards. If the lookup
        ' throws or finds no user, RoleId stays 0.
        Dim skipSecurityCheck As Boolean = ObjectBase.GlobalSkipSecurityCheck
        Try
            ObjectBase.GlobalSkipSecurityCheck = True

            Dim webUser As User = User.GetUserByUserName(owner)

            If webUser IsNot Nothing Then
                roleId = webUser.RoleId
            End If
        Catch
        Finally
            ObjectBase.GlobalSkipSecurityCheck = skipSecurityCheck
        End Try

        ' Create the configuration file
        Dim serviceInfo As New SDK.Database.XmlField()
        serviceInfo.SetValue("ServiceId", ServiceId)
        serviceInfo.SetValue("Executable", Executable)
        serviceInfo.SetValue("WorkingDirectory", WorkingDirectory)
        serviceInfo.SetValue("RootDirectory", RootDirectory)
        serviceInfo.SetValue("CommandLineArguments", CommandLineArguments)
        serviceInfo.SetValue("Startup", Me.Startup)
        serviceInfo.SetValue("Affinity", Me.Affinity)
        serviceInfo.SetValue("NumaNode", Me.NumaNode)
        serviceInfo.SetValue("Priority", Me.Priority)
        serviceInfo.SetValue("Owner", owner)
        serviceInfo.SetValue("RoleId", roleId)
        ' The UTF-8 round trip replaces any characters UTF-8 cannot encode, such as lone
        ' surrogates, with the replacement character; a null friendlyName or description throws
        ' ArgumentNullException here.
        serviceInfo.SetValue("FriendlyName", System.Text.Encoding.UTF8.GetString(System.Text.Encoding.UTF8.GetBytes(friendlyName)))
        serviceInfo.SetValue("Description", System.Text.Encoding.UTF8.GetString(System.Text.Encoding.UTF8.GetBytes(description)))
        serviceInfo.SetValue("InteractWithDesktop", interactWithDesktop)
        serviceInfo.SetValue("StartOnCPU0", startOnCPU0)
        serviceInfo.SetValue("StopDelay", stopDelay)
        serviceInfo.SetValue("IP", ip)
        serviceInfo.SetObject("Ports", ports)
        serviceInfo.SetValue("UseStandardInput", managedInput)
        serviceInfo.SetValue("UseStandardOutput", managedOutput)
        serviceInfo.SetValue("StopCommands", stopCommands)
        serviceInfo.SetValue("StopCommandsWait", stopCommandsWait)
        serviceInfo.SetObject("Scripts", scripts)

        ' Extra values are written after the standard ones, each under its own key.
        If additionalValues IsNot Nothing Then
            For Each key As String In additionalValues.Keys
                serviceInfo.SetValue(key, additionalValues(key))
            Next
        End If

        ' A Disabled service is stopped before the new manifest is written, and Stop also updates
        ' the cache entry.
        If Me.Startup = ServiceStartup.Disabled Then
            Me.Stop()
        End If

        ' The manifest text is written as UTF-16 bytes, and that encoding's code page is passed
        ' along with them.
        server.FileSystemService.CreateTextFile(serviceConfigPath, System.Text.Encoding.Unicode.GetBytes(serviceInfo.ToString), System.Text.Encoding.Unicode.CodePage)
    End Sub

    ''' <summary>
    ''' Any exception is logged, and execution falls through to Return Nothing, which is False for a
    ''' Boolean.
    ''' </summary>
    Public Function Uninstall() As Boolean
        Try
            Dim server As Server = Server.GetServerFromCache(ServerId)
            Return server.ServiceManagerService.Uninstall(ServiceId)
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Same pattern as Uninstall: host errors are logged and give False.
    ''' </summary>
    Public Function Install() As Boolean
        Try
            Dim server As Server = Server.GetServerFromCache(ServerId)
            Return server.ServiceManagerService.Install(ServiceId)
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Passes an empty reason, user and address, which the full overload fills in from the web
    ''' session when there is one.
    ''' </summary>
    Public Function Start() As ServiceStatusInfo
        Return Start(String.Empty, String.Empty, String.Empty)
    End Function

    ''' <summary>Called by the automation with the reason it gives; no user or client address.</summary>
    Public Function Start(ByVal description As String) As ServiceStatusInfo
        Return Start(description, String.Empty, String.Empty)
    End Function

    ''' <summary>
    ''' In a web request with a logged-in user, the recorded address is the web client IP unless
    ''' clientIP is given, and it becomes SYSTEM for admins, sub-admins and holders of the
    ''' StopServices permission. An empty reason becomes the control-panel message, and an empty
    ''' user name becomes the session user's. Outside that context the arguments go to the host
    ''' unchanged.
    ''' </summary>
    Public Function Start(ByVal description As String, userName As String, clientIP As String) As ServiceStatusInfo
        Dim cacheKey As String = String.Format(StatusCacheKey, ServiceId)

        Dim server As Server = Server.GetServerFromCache(ServerId)

        If Utility.IsWebEnvironment AndAlso Session.IsAuthenticated Then
            Dim clientIpAddress As String = Utility.GetWebClientIp
            Dim currentUser As User = Session.GetCurrentUser
            If String.IsNullOrEmpty(clientIP) = False Then
                clientIpAddress = clientIP
            End If

            If currentUser.UserType = UserType.Admin OrElse currentUser.UserType = UserType.SubAdmin OrElse SolneZa.SDK.Security.SecurityManager.UserHasPermission(currentUser, "SolneZa.SDK.Services", SolneZa.Interfaces.Admin.ServerPermission.StopServices) Then
                clientIpAddress = "SYSTEM"
            End If

            If String.IsNullOrEmpty(description) Then
                description = SDK.Resources.GlobalMessages.Message_ControlPanel
            End If
            If String.IsNullOrEmpty(userName) Then
                userName = currentUser.UserName
            End If

            _serviceStatus =
                    New ServiceStatusInfo(
                        server.ServiceManagerService.Start(ServiceId, description, userName, clientIpAddress))
        Else
            _serviceStatus =
                    New ServiceStatusInfo(
                        server.ServiceManagerService.Start(ServiceId, description, userName, clientIP))
        End If

        ' Running and Uninstalled results are stored in the shared cache; unlike Stop, any other
        ' result leaves an existing entry in place.
        If _serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Or
            _serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Uninstalled Then
            Cache.StoreToCache(cacheKey, _serviceStatus)
        End If
        Return _serviceStatus
    End Function

    Public Function [Stop]() As ServiceStatusInfo
        Return [Stop](String.Empty, String.Empty, String.Empty)
    End Function

    ''' <summary>Called by the automation with the reason it gives; no user or client address.</summary>
    Public Function [Stop](ByVal description As String) As ServiceStatusInfo
        Return [Stop](description, String.Empty, String.Empty)
    End Function

    ''' <summary>
    ''' Fills in address, reason and user exactly as Start does, then asks the host to stop the
    ''' service.
    ''' </summary>
    Public Function [Stop](ByVal description As String, userName As String, clientIP As String) As ServiceStatusInfo
        Dim cacheKey As String = String.Format(StatusCacheKey, ServiceId)
        Dim server As Server = Server.GetServerFromCache(ServerId)

        If Utility.IsWebEnvironment AndAlso Session.IsAuthenticated Then
            Dim clientIpAddress As String = Utility.GetWebClientIp
            Dim currentUser As User = Session.GetCurrentUser
            If String.IsNullOrEmpty(clientIP) = False Then
                clientIpAddress = clientIP
            End If

            If currentUser.UserType = UserType.Admin OrElse currentUser.UserType = UserType.SubAdmin OrElse SolneZa.SDK.Security.SecurityManager.UserHasPermission(currentUser, "SolneZa.SDK.Services", SolneZa.Interfaces.Admin.ServerPermission.StopServices) Then
                clientIpAddress = "SYSTEM"
            End If

            If String.IsNullOrEmpty(description) Then
                description = SDK.Resources.GlobalMessages.Message_ControlPanel
            End If
            If String.IsNullOrEmpty(userName) Then
                userName = currentUser.UserName
            End If

            _serviceStatus =
                    New ServiceStatusInfo(
                         server.ServiceManagerService.Stop(ServiceId, description, userName, clientIpAddress))
        Else
            _serviceStatus =
                    New ServiceStatusInfo(
                            server.ServiceManagerService.Stop(ServiceId, description, userName, clientIP))
        End If

        ' Same caching rule as in Status.
        If _serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Or
            _serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Uninstalled Then
            Cache.StoreToCache(cacheKey, _serviceStatus)
        Else
            Cache.DeleteValueFromCache(cacheKey)
        End If
        Return _serviceStatus
    End Function

    Public Function Restart() As ServiceStatusInfo
        Return Restart(String.Empty, String.Empty, String.Empty)
    End Function

    ''' <summary>Called by the automation with the reason it gives; no user or client address.</summary>
    Public Function Restart(ByVal description As String) As ServiceStatusInfo
        Return Restart(description, String.Empty, String.Empty)
    End Function

    ''' <summary>
    ''' Uses the same argument defaults as Start and the same caching rule, so a result other than
    ''' Running or Uninstalled leaves the cache entry unchanged.
    ''' </summary>
    Public Function Restart(ByVal description As String, userName As String, clientIP As String) As ServiceStatusInfo
        Dim cacheKey As String = String.Format(StatusCacheKey, ServiceId)
        Dim server As Server = Server.GetServerFromCache(ServerId)

        If Utility.IsWebEnvironment AndAlso Session.IsAuthenticated Then
            Dim clientIpAddress As String = Utility.GetWebClientIp
            Dim currentUser As User = Session.GetCurrentUser
            If String.IsNullOrEmpty(clientIP) = False Then
                clientIpAddress = clientIP
            End If

            If currentUser.UserType = UserType.Admin OrElse currentUser.UserType = UserType.SubAdmin OrElse SolneZa.SDK.Security.SecurityManager.UserHasPermission(currentUser, "SolneZa.SDK.Services", SolneZa.Interfaces.Admin.ServerPermission.StopServices) Then
                clientIpAddress = "SYSTEM"
            End If

            If String.IsNullOrEmpty(description) Then
                description = SDK.Resources.GlobalMessages.Message_ControlPanel
            End If
            If String.IsNullOrEmpty(userName) Then
                userName = currentUser.UserName
            End If

            _serviceStatus =
                    New ServiceStatusInfo(
                        server.ServiceManagerService.Restart(ServiceId, description, userName, clientIpAddress))
        Else
            _serviceStatus =
                        New ServiceStatusInfo(
                          server.ServiceManagerService.Restart(ServiceId, description, userName, clientIP))
        End If

        If _serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Or
            _serviceStatus.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Uninstalled Then
            Cache.StoreToCache(cacheKey, _serviceStatus)
        End If
        Return _serviceStatus
    End Function

    ''' <summary>
    ''' Resets the field to the structure default, whose Initialized is False, so the next Status
    ''' read asks the host again.
    ''' </summary>
    Public Sub ClearServiceStatus()
        _serviceStatus = Nothing
    End Sub

#End Region

End Class

<Serializable()>
Public Structure ServiceStatusInfo
    Public Initialized As Boolean
    Public StartTime As DateTime
    Public ServiceStatus As SolneZa.Interfaces.Server.ServiceStatus
    Public ServiceStatusTranslated As String
    Public ProcessId As Integer
    Public Owner As String
    Public FriendlyName As String
    Public Description As String
    Public ServiceId As Integer
    Public InteractWithDesktop As Boolean
    Public BandwidthLastSecond As UInt32
    Public CpuLastSecond As Double
    Public MemoryLastSecond As Long
    Public MemoryPercentageLastSecond As Double

    ''' <summary>
    ''' BandwidthLastSecond stays 0 and ServiceStatusTranslated stays Nothing, because neither is a
    ''' parameter.
    ''' </summary>
    Public Sub New(ByVal serviceId As Integer, startTime As DateTime, status As SolneZa.Interfaces.Server.ServiceStatus, ByVal processId As Integer, ByVal owner As String, ByVal friendlyName As String, ByVal description As String,
                   ByVal interactWithDesktop As Boolean, cpuLastSecond As Double, memoryLastSecond As Long,
                   memoryPercentageLastSecond As Double)

        Me.Initialized = True
        Me.StartTime = startTime
        Me.ServiceStatus = status
        Me.ProcessId = processId
        Me.Owner = owner
        Me.FriendlyName = friendlyName
        Me.Description = description
        Me.ServiceId = serviceId
        Me.InteractWithDesktop = interactWithDesktop
        Me.CpuLastSecond = cpuLastSecond
        Me.MemoryLastSecond = memoryLastSecond
        Me.MemoryPercentageLastSecond = memoryPercentageLastSecond
    End Sub

    Public Sub New(ByVal serviceStatusInfo As SDK.Web.References.ServiceManager.ServiceStatusInfo)

        Me.Initialized = True
        Me.StartTime = serviceStatusInfo.StartTime
        ' The two ServiceStatus enums are matched by member name rather than by number.
        Me.ServiceStatus = Misc.Strings.StringToEnum(serviceStatusInfo.ServiceStatus.ToString(), GetType(SolneZa.Interfaces.Server.ServiceStatus))
        Me.ProcessId = serviceStatusInfo.ProcessId
        Me.Owner = serviceStatusInfo.Owner
        Me.FriendlyName = serviceStatusInfo.FriendlyName
        Me.Description = serviceStatusInfo.Description
        Me.ServiceId = serviceStatusInfo.ServiceId
        Me.InteractWithDesktop = serviceStatusInfo.InteractWithDesktop
        Me.BandwidthLastSecond = serviceStatusInfo.BandwidthLastSecond
        Me.CpuLastSecond = serviceStatusInfo.CpuLastSecond
        Me.MemoryLastSecond = serviceStatusInfo.MemoryLastSecond
        Me.MemoryPercentageLastSecond = serviceStatusInfo.MemoryPercentageLastSecond
        Me.ServiceStatusTranslated = serviceStatusInfo.ServiceStatusTranslated
        ' A null translation becomes an empty string, so callers can use the text without a null
        ' check.
        If Me.ServiceStatusTranslated Is Nothing Then Me.ServiceStatusTranslated = String.Empty
    End Sub

    ''' <summary>
    ''' Mirrors the second constructor and maps ServiceStatus by name again; ServiceStatusTranslated
    ''' is not copied into the result.
    ''' </summary>
    Public Function ConvertToWebReference() As SDK.Web.References.ServiceManager.ServiceStatusInfo
        Return New SDK.Web.References.ServiceManager.ServiceStatusInfo() _
        With {.Initialized = Me.Initialized,
                     .StartTime = Me.StartTime,
                     .ServiceStatus = Misc.Strings.StringToEnum(Me.ServiceStatus.ToString(), GetType(SDK.Web.References.ServiceManager.ServiceStatus)),
                     .ProcessId = Me.ProcessId,
                     .Owner = Me.Owner,
                     .FriendlyName = Me.FriendlyName,
                     .Description = Me.Description,
                     .ServiceId = Me.ServiceId,
                     .InteractWithDesktop = Me.InteractWithDesktop,
                     .BandwidthLastSecond = Me.BandwidthLastSecond,
                     .CpuLastSecond = Me.CpuLastSecond,
                     .MemoryLastSecond = Me.MemoryLastSecond,
                     .MemoryPercentageLastSecond = Me.MemoryPercentageLastSecond}
    End Function
End Structure
End Namespace
