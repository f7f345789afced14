' Runs each module in its own AppDomain and lets code in any domain create objects and run
' commands in another. Only the default domain fills the table of module domains and the
' named-command registry; module domains send those requests to it as CommandProxy objects
' wrapping the CrossAppDomain adapters. Every domain keeps a CrossAppDomainMessenger in its data
' slot. The root one lives in the default domain with id "SolneZa", and each module's messenger
' has the root as parent, so a command climbs to the root and then goes down to the messenger
' whose id matches.
Imports System.IO
Imports System.Threading
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK.Objects

Public Class AppDomainManager
    ''' <summary>
    ''' Keyed by "SolneZa - " plus module id. Shared fields exist once per AppDomain, and only the
    ''' default domain adds entries because module domains forward creation. Every read and write
    ''' happens under a lock on this dictionary.
    ''' </summary>
    Private Shared _appDomains As New Dictionary(Of String, AppDomain)
    ''' <summary>
    ''' Registered proxies by CommandName. Only the default domain fills it, and the first
    ''' registration of a name wins.
    ''' </summary>
    Private Shared _commands As New Dictionary(Of String, Proxies.CommandProxy)
    ''' <summary>
    ''' Name of the AppDomain data slot holding that domain's messenger; both the owning domain and
    ''' the default domain read it.
    ''' </summary>
    Private Shared _appDomainMessengerKey As String = "ApplicationDomainMessenger"

    ''' <summary>
    ''' CBool of Nothing is False, so any domain whose slot was never set counts as a module domain.
    ''' The default domain must store True under this name before the other methods are used.
    ''' </summary>
    Public Shared Function IsDefaultAppDomain() As Boolean
        Return CBool(AppDomain.CurrentDomain.GetData("IsDefaultAppDomain"))
    End Function

    ''' <summary>
    ''' Rejects null or empty ids. In a module domain the request is forwarded; in the default
    ''' domain a second call for the same id returns without creating anything.
    ''' </summary>
    Public Shared Sub CreateAppDomain(ByVal moduleId As String)
        If String.IsNullOrEmpty(moduleId) Then
            Throw New ArgumentNullException("moduleId")
        End If

        ' SyncLock is re-entrant on the same thread, so CreateInstanceAndUnwrap and
        ' GetMessengerFromModule can call this while already holding the lock.
        SyncLock _appDomains
            If IsDefaultAppDomain() Then
                CheckDefaultMessenger()
            Else
                ' Sends the request to the default domain and returns, so the rest of this method
                ' only ever runs in the default domain.
                Dim createDomainCommand As New Proxies.CommandProxy(AddressOf CrossAppDomain.CreateAppDomain)
                Messenger.ExecuteCommandInDefaultAppDomain(createDomainCommand, moduleId)
                Return
            End If

            Dim appName As String = "SolneZa - " & moduleId

            ' Keys are "SolneZa - " plus the module id. The domain's own friendly name is the
            ' component directory instead.
            If _appDomains.ContainsKey(appName) Then Return

            Dim moduleInfo As New SolneZaModule(moduleId)
            Dim domainSetup As New AppDomainSetup()
            ' The new domain shares the current base directory, so the private bin paths below
            ' resolve under the same root.
            domainSetup.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory
            domainSetup.ApplicationName = appName
            ' Paths are relative to ApplicationBase and separated by ';'. Example: component
            ' directory "Foo" gives "solneza;solneza\modules\Foo;solneza\bin".
            domainSetup.PrivateBinPath = "solneza;solneza\modules\" & moduleInfo.ComponentDirectory & Path.PathSeparator & "solneza\bin"

            ' Friendly name is the component directory and the evidence is copied from the current
            ' domain.
            Dim newDomain As AppDomain = AppDomain.CreateDomain(moduleInfo.ComponentDirectory, AppDomain.CurrentDomain.Evidence, domainSetup)
            ' The entry must be added before the messenger is created. CreateInstanceAndUnwrap
            ' then finds it instead of calling back into CreateAppDomain for the same id.
            _appDomains.Add(appName, newDomain)

            ' The "+" names the nested messenger type. It is built inside the new domain, and
            ' since it is a MarshalByRefObject, a proxy to it comes back here.
            Dim domainMessenger As CrossAppDomainMessenger = CType(CreateInstanceAndUnwrap(moduleId, "SolneZa.SDK", "SolneZa.SDK.AppDomainManager+CrossAppDomainMessenger"), CrossAppDomainMessenger)

            If domainMessenger Is Nothing Then
                Throw New Exception("Error initializing app domain.")
            End If

            ' The parent is the default domain's root messenger, so ids this messenger does not
            ' own are passed up to the root.
            domainMessenger.Initialize(CType(Messenger, CrossAppDomainMessenger), moduleId)
            ' Stored in the new domain's own slot, where its Messenger property and the default
            ' domain's GetMessengerFromModule and ExecuteGlobalProxyCommand look for it.
            newDomain.SetData(_appDomainMessengerKey, domainMessenger)

            ' The call runs inside the new domain. It copies the default domain's monitor settings
            ' into that domain's statics and registers its exception and assembly-resolve
            ' handlers.
            domainMessenger.InitializeAppDomain(MonitorConfiguration.ThisServerId, MonitorConfiguration.MonitorMode, MonitorConfiguration.Status)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Acts on this domain's table only; an id with no entry throws. The entry is removed only
    ''' after Unload returns.
    ''' </summary>
    Public Shared Sub UnloadAppDomain(ByVal moduleId As String)
        SyncLock _appDomains
            Dim appName As String = "SolneZa - " & moduleId

            If _appDomains.ContainsKey(appName) Then
                AppDomain.Unload(_appDomains(appName))
                _appDomains.Remove(appName)
            Else
                Throw New Exception("Error unloading application domain.")
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Modules that are this domain's own module or "SolneZa.SDK" are created locally. Module
    ''' domains ask the default domain. The default domain creates the target domain on demand.
    ''' </summary>
    Public Shared Function CreateInstanceAndUnwrap(ByVal moduleid As String, ByVal assemblyName As String, ByVal typeName As String) As Object
        Dim instance As Object

        ' There are three cases: the caller's own module or "SolneZa.SDK" is built here; a module
        ' domain forwards the request; the default domain targets the module's domain, creating it
        ' if needed.
        If moduleid.Equals(Messenger.ModuleId) OrElse moduleid = "SolneZa.SDK" Then
            instance = AppDomain.CurrentDomain.CreateInstanceAndUnwrap(assemblyName, typeName)
        ElseIf Not IsDefaultAppDomain() Then
            Dim commandProxy As New Proxies.CommandProxy(AddressOf CrossAppDomain.CreateInstanceAndUnwrap)
            ' The array order (module id, assembly, type) must match the unpacking in
            ' CrossAppDomain.CreateInstanceAndUnwrap. The messenger records a failure on the proxy
            ' instead of throwing, so ReturnValue is left as it was.
            Messenger.ExecuteCommandInDefaultAppDomain(commandProxy, New Object() {moduleid, assemblyName, typeName})

            instance = commandProxy.ReturnValue
        Else
            Dim appName As String = "SolneZa - " & moduleid
            Dim targetDomain As AppDomain

            SyncLock _appDomains
                If Not _appDomains.ContainsKey(appName) Then
                    CreateAppDomain(moduleid)
                End If

                targetDomain = _appDomains(appName)
            End SyncLock

            ' The table lock is already released here. Locking the target domain serializes
            ' instantiation within one module's domain while other domains proceed.
            SyncLock targetDomain
                instance = targetDomain.CreateInstanceAndUnwrap(assemblyName, typeName)
            End SyncLock
        End If

        Return instance
    End Function

    ''' <summary>
    ''' In the default domain this builds the root messenger on first use. In a module domain it
    ''' returns the one CreateAppDomain stored, or Nothing if none was.
    ''' </summary>
    Public Shared ReadOnly Property Messenger As IAppDomainMessenger
        Get
            CheckDefaultMessenger()

            Return CType(AppDomain.CurrentDomain.GetData(_appDomainMessengerKey), IAppDomainMessenger)
        End Get
    End Property

    ''' <summary>
    ''' Only the default domain builds a root messenger: no parent, id "SolneZa". In module domains
    ''' this does nothing.
    ''' </summary>
    Private Shared Sub CheckDefaultMessenger()
        If IsDefaultAppDomain() Then
            If AppDomain.CurrentDomain.GetData(_appDomainMessengerKey) Is Nothing Then
                Dim defaultMessenger As New CrossAppDomainMessenger()
                defaultMessenger.Initialize(Nothing, "SolneZa")

                AppDomain.CurrentDomain.SetData(_appDomainMessengerKey, defaultMessenger)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the command in every module domain in the table, not in the default domain itself. A
    ''' module domain's table is empty, so there it does nothing.
    ''' </summary>
    Public Shared Sub ExecuteGlobalProxyCommand(ByVal command As Proxies.CommandProxy, ByVal args As Object)
        Dim appDomains As AppDomain() = Nothing

        SyncLock _appDomains
            Dim domainCount As Integer = _appDomains.Count

            If domainCount > 0 Then
                ' The copy is taken under the lock, so the cross-domain calls below run without
                ' holding it and the table may change meanwhile.
                ReDim appDomains(domainCount - 1)
                _appDomains.Values.CopyTo(appDomains, 0)
            End If
        End SyncLock

        If appDomains IsNot Nothing Then
            For Each domain As AppDomain In appDomains
                Try
                    ' The ApplicationName that CreateAppDomain set, i.e. "SolneZa - " plus the id.
                    Dim appName As String = domain.SetupInformation.ApplicationName
                    ' Example: "SolneZa - Foo" becomes "Foo". Each messenger then runs the command
                    ' because the id matches its own.
                    Dim moduleid As String = appName.Replace("SolneZa - ", String.Empty)

                    ' Domains are served one after another on this thread. A failing CommandProxy
                    ' is recorded on the proxy rather than thrown.
                    CType(domain.GetData(_appDomainMessengerKey), IAppDomainMessenger).ExecuteCommandInAppDomain(moduleid, command, args)
                Catch ex As AppDomainUnloadedException
                    ' The module was unloaded after the copy was taken; skip it.
                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Module domains ask the default domain. The default domain creates the module's domain on
    ''' demand and returns the messenger stored in that domain's slot.
    ''' </summary>
    Public Shared Function GetMessengerFromModule(ByVal moduleId As String) As IAppDomainMessenger
        If Not IsDefaultAppDomain() Then
            Dim getMessenger As New Proxies.CommandProxy(AddressOf CrossAppDomain.GetMessengerFromModule)
            Messenger.ExecuteCommandInDefaultAppDomain(getMessenger, moduleId)

            Return CType(getMessenger.ReturnValue, IAppDomainMessenger)
        End If

        SyncLock _appDomains
            Dim appName As String = "SolneZa - " & moduleId

            If Not _appDomains.ContainsKey(appName) Then
                CreateAppDomain(moduleId)
            End If

            For Each appDmn As String In _appDomains.Keys
                If appDmn.Equals("SolneZa - " & moduleId) Then
                    Return CType(_appDomains(appDmn).GetData(_appDomainMessengerKey), IAppDomainMessenger)
                End If
            Next
        End SyncLock

        Return Nothing
    End Function

#Region "Commands"
    ''' <summary>
    ''' Adapters with the Object-in, Object-out shape CommandProxy invokes. Each one calls the
    ''' matching AppDomainManager method in whichever domain runs the command, which is the default
    ''' domain when sent there.
    ''' </summary>
    <Serializable()>
    Private Class CrossAppDomain
        Public Shared Function CreateAppDomain(ByVal moduleId As Object) As Object
            AppDomainManager.CreateAppDomain(CStr(moduleId))

            Return Nothing
        End Function

        Public Shared Function CreateInstanceAndUnwrap(ByVal o As Object) As Object
            ' Expects the three-element array packed by CreateInstanceAndUnwrap.
            Dim oarray As Object() = CType(o, Object())
            Return AppDomainManager.CreateInstanceAndUnwrap(CStr(oarray(0)), CStr(oarray(1)), CStr(oarray(2)))
        End Function

        Public Shared Function GetMessengerFromModule(ByVal moduleId As Object) As Object
            Return AppDomainManager.GetMessengerFromModule(CStr(moduleId))
        End Function

        Public Shared Function RegisterCommand(ByVal command As Object) As Object
            AppDomainManager.RegisterProxyCommand(CType(command, Proxies.CommandProxy))

            Return Nothing
        End Function

        Public Shared Function UnregisterCommand(ByVal commandName As Object) As Object
            AppDomainManager.UnregisterProxyCommand(commandName.ToString)

            Return Nothing
        End Function

        Public Shared Function GetCommand(ByVal commandName As Object) As Object
            Return AppDomainManager.GetCommand(commandName.ToString)
        End Function
    End Class

    ''' <summary>
    ''' One instance per domain. Being a MarshalByRefObject, other domains hold proxies to it and
    ''' their calls run in the domain that owns it.
    ''' </summary>
    Private Class CrossAppDomainMessenger
        Inherits MarshalByRefObject
        Implements IAppDomainMessenger

#Region "Constructor"
        Public Sub New()
        End Sub
#End Region

        ''' <summary>
        ''' Routing compares the target id against this; it stays empty until Initialize is called.
        ''' </summary>
        Private _moduleId As String = String.Empty
        ''' <summary>
        ''' Nothing only for the root messenger; module messengers point at the root.
        ''' </summary>
        Private _parentMessenger As CrossAppDomainMessenger

        Public Sub Initialize(ByVal parentMessenger As CrossAppDomainMessenger, ByVal moduleId As String)
            _moduleId = moduleId
            _parentMessenger = parentMessenger
        End Sub

        ''' <summary>
        ''' Runs in the domain that owns this messenger, so it sets that domain's copies of the
        ''' static settings.
        ''' </summary>
        Public Sub InitializeAppDomain(ByVal serverId As Integer, ByVal monitorMode As MonitorMode, ByVal status As ServiceStatus)
            MonitorConfiguration.ThisServerId = serverId
            MonitorConfiguration.MonitorMode = monitorMode
            MonitorConfiguration.Status = status

            UnhandledExceptionManager.Register()
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf MonitorConfiguration.AssemblyResolveEventHandler
        End Sub

        ''' <summary>
        ''' Returning Nothing gives the remoting lease no expiry, so proxies held by other domains
        ''' stay valid while idle.
        ''' </summary>
        Public Overrides Function InitializeLifetimeService() As Object
            ' Refer: http://msdn.microsoft.com/library/system.marshalbyrefobject.initializelifetimeservice(EN-US,VS.71).aspx
            Return Nothing
        End Function

        ''' <summary>
        ''' Example: module "A" targets "B". A's id differs, so the command goes to its parent. The
        ''' root's id "SolneZa" differs too, so it finds B's messenger, creating B's domain if
        ''' needed, and B runs the command synchronously.
        ''' </summary>
        Public Sub ExecuteCommandInAppDomain(ByVal moduleId As String, ByVal command As SolneZa.Interfaces.Server.ICommand, ByVal args As Object) Implements SolneZa.Interfaces.Server.IAppDomainMessenger.ExecuteCommandInAppDomain
            If Me.ModuleId.Equals(moduleId) Then
                If TypeOf command Is Proxies.CommandProxy Then
                    Dim internalCommand As Proxies.CommandProxy = CType(command, Proxies.CommandProxy)

                    Try
                        internalCommand.Status = CommandStatus.Executing
                        ' Exceptions are not rethrown; callers learn the outcome only from Status
                        ' and Exception.
                        internalCommand.ReturnValue = internalCommand.Command.Invoke(args)
                        internalCommand.Status = CommandStatus.Completed
                    Catch ex As Exception
                        If Utility.IsDebugEnabled() Then
                            Console.WriteLine(ex.ToString)
                        End If
                        internalCommand.Status = CommandStatus.Error
                        internalCommand.Exception = ex
                    End Try
                Else
                    Throw New ArgumentException(String.Format("Invalid command type.  Must be of type {0}.", GetType(Proxies.CommandProxy).ToString))
                End If
            Else
                If _parentMessenger Is Nothing Then
                    ' The root runs in the default domain, so this lookup uses the local table. A
                    ' Nothing result drops the command without notice.
                    Dim targetMessenger As IAppDomainMessenger = GetMessengerFromModule(moduleId)

                    If targetMessenger IsNot Nothing Then
                        targetMessenger.ExecuteCommandInAppDomain(moduleId, command, args)
                    End If
                Else
                    _parentMessenger.ExecuteCommandInAppDomain(moduleId, command, args)
                End If
            End If
        End Sub

        Public Sub ExecuteCommandInDefaultAppDomain(ByVal command As SolneZa.Interfaces.Server.ICommand, ByVal args As Object) Implements SolneZa.Interfaces.Server.IAppDomainMessenger.ExecuteCommandInDefaultAppDomain
            ' "SolneZa" is the id given to the root messenger in the default domain.
            ExecuteCommandInAppDomain("SolneZa", command, args)
        End Sub

        Public ReadOnly Property ModuleId As String Implements SolneZa.Interfaces.Server.IAppDomainMessenger.ModuleId
            Get
                Return _moduleId
            End Get
        End Property

        Public Sub ExecuteCommandInAppDomainAsync(ByVal moduleId As String, ByVal command As SolneZa.Interfaces.Server.ICommand, ByVal args As Object) Implements SolneZa.Interfaces.Server.IAppDomainMessenger.ExecuteCommandInAppDomainAsync
            If Me.ModuleId.Equals(moduleId) Then
                If TypeOf command Is Proxies.CommandProxy Then
                    Dim internalCommand As Proxies.CommandProxy = CType(command, Proxies.CommandProxy)

                    Try
                        ' A fresh proxy wrapping the same delegate is queued, so the run's result
                        ' and status land on that new proxy, not on the one passed in. The Catch
                        ' covers only queuing failures.
                        ThreadPool.QueueUserWorkItem(New WaitCallback(AddressOf New Proxies.CommandProxy(internalCommand.Command).Execute), args)
                    Catch ex As Exception
                        If Utility.IsDebugEnabled() Then
                            Console.WriteLine(ex.ToString)
                        End If
                        internalCommand.Status = CommandStatus.Error
                        internalCommand.Exception = ex
                    End Try
                Else
                    Throw New ArgumentException(String.Format("Invalid command type.  Must be of type {0}.", GetType(Proxies.CommandProxy).ToString))
                End If
            Else
                If _parentMessenger Is Nothing Then
                    Dim targetMessenger As IAppDomainMessenger = GetMessengerFromModule(moduleId)

                    If targetMessenger IsNot Nothing Then
                        targetMessenger.ExecuteCommandInAppDomainAsync(moduleId, command, args)
                    End If
                Else
                    _parentMessenger.ExecuteCommandInAppDomainAsync(moduleId, command, args)
                End If
            End If
        End Sub

        Public Sub ExecuteCommandInDefaultAppDomainAsync(ByVal command As SolneZa.Interfaces.Server.ICommand, ByVal args As Object) Implements SolneZa.Interfaces.Server.IAppDomainMessenger.ExecuteCommandInDefaultAppDomainAsync
            ' Uses the same root id "SolneZa" as the synchronous form.
            ExecuteCommandInAppDomainAsync("SolneZa", command, args)
        End Sub

        Public Function CreateInstance(ByVal assemblyName As String, ByVal typeName As String) As Object Implements SolneZa.Interfaces.Server.IAppDomainMessenger.CreateInstance
            ' Builds an assembly-qualified name, e.g. "X.Y" in "Z" gives "X.Y, Z". Type.GetType
            ' returns Nothing when it cannot resolve it, which leads to the exception below.
            Dim t As Type = Type.GetType(typeName & ", " & assemblyName)

            If t Is Nothing Then
                Throw New Exception(String.Format("Unable to create instance of object {0} from assembly {1}", typeName, assemblyName))
            Else
                Return Activator.CreateInstance(t)
            End If
        End Function
    End Class
#End Region

#Region "Proxy Commands"
    ''' <summary>
    ''' Rejects a null proxy or an empty name. Module domains forward the proxy itself as the
    ''' argument. In the default domain a name already present is left as it is, without error.
    ''' </summary>
    Public Shared Sub RegisterProxyCommand(ByVal command As Proxies.CommandProxy)
        If command Is Nothing Then
            Throw New ArgumentNullException("command")
        End If

        If command.CommandName Is Nothing OrElse command.CommandName.Equals(String.Empty) Then
            Throw New Exception("Invalid command name.")
        End If

        If IsDefaultAppDomain() Then
            SyncLock _commands
                If Not _commands.ContainsKey(command.CommandName) Then
                    _commands.Add(command.CommandName, command)
                End If
            End SyncLock
        Else
            Dim registerCommand As New Proxies.CommandProxy(AddressOf CrossAppDomain.RegisterCommand)
            Messenger.ExecuteCommandInDefaultAppDomain(registerCommand, command)
        End If
    End Sub

    Public Shared Sub PingAllRegisteredCommands()
        Dim commands As List(Of Proxies.CommandProxy)

        SyncLock _commands
            ' Copied under the lock so the Ping calls run without holding it. This reads this
            ' domain's table, which is filled only in the default domain.
            commands = New List(Of Proxies.CommandProxy)(_commands.Values)
        End SyncLock

        For Each registeredCommand As Proxies.CommandProxy In commands
            registeredCommand.Ping()
        Next
    End Sub

    Public Shared Sub UnregisterProxyCommand(ByVal commandName As String)
        If IsDefaultAppDomain() Then
            SyncLock _commands
                If _commands.ContainsKey(commandName) Then
                    If _commands(commandName) IsNot Nothing Then
                        ' KeepAlive is cleared before removal. An unknown name does nothing.
                        _commands(commandName).KeepAlive = False
                    End If

                    _commands.Remove(commandName)
                End If
            End SyncLock
        Else
            Dim unregisterCommand As New Proxies.CommandProxy(AddressOf CrossAppDomain.UnregisterCommand)
            Messenger.ExecuteCommandInDefaultAppDomain(unregisterCommand, commandName)
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing for an unknown name. Module domains receive the proxy through ReturnValue of
    ''' the forwarded command.
    ''' </summary>
    Public Shared Function GetCommand(ByVal commandName As String) As Proxies.CommandProxy
        If IsDefaultAppDomain() Then
            Dim proxy As Proxies.CommandProxy = Nothing

            SyncLock _commands
                If _commands.ContainsKey(commandName) Then
                    proxy = _commands(commandName)
                End If
            End SyncLock

            Return proxy
        Else
            Dim getCommandProxy As New Proxies.CommandProxy(AddressOf CrossAppDomain.GetCommand)
            Messenger.ExecuteCommandInDefaultAppDomain(getCommandProxy, commandName)

            Return CType(getCommandProxy.ReturnValue, Proxies.CommandProxy)
        End If
    End Function
#End Region
End Class
