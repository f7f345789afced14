' Hosts an ASP.NET site in its own application domain and keeps that host running. The constructor
' normalises the prefix into the base and root URLs, hands port, paths and the authentication flag
' to ServerBase, and creates the ServerBridge. AddPrefix and SetWindowsIdentity record listening
' prefixes and a logon identity that are used when the host is built. Start builds the host
' through ApplicationManager under the id in objectUrl, then blocks in a one-second polling loop
' that rebuilds the host after a listener or unload failure. Stop, called from another thread,
' sets shutdownInProgress and tears the host down under hostLock, which the loop also takes.
Imports System.IO
Imports System.Web.Hosting
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports System.Security.AccessControl
Imports System.Threading

Public Class Server
    Inherits SolneZa.WebServer.ServerBase

    Private appManager As ApplicationManager

#Region "Constructors"
    Sub New(ByVal prefix As String, ByVal port As Integer, ByVal virtualPath As String, ByVal physicalPath As String, ByVal defaultDocuments As String(), ByVal restrictedDirs As String())
        Me.New(prefix, port, virtualPath, physicalPath, defaultDocuments, restrictedDirs, False, String.Empty)
    End Sub

    Sub New(ByVal prefix As String, ByVal port As Integer, ByVal virtualPath As String, ByVal physicalPath As String, ByVal defaultDocuments As String(), ByVal restrictedDirs As String(), ByVal requireAuthentication As Boolean, ByVal realm As String)
        If prefix = "localhost" OrElse prefix = "127.0.0.1" Then
            _rootUrl = "*"
        Else
            If Not prefix.StartsWith("http://") AndAlso Not prefix.StartsWith("https://") Then
                prefix = "http://" & prefix
            End If
            prefix = prefix.TrimEnd("/"c)
            _rootUrl = prefix
        End If
        baseUrl = prefix

        ' SetPhysicalPath also loads the basic-authentication page list from the site folder.
        MyBase.SetPort(port)
        MyBase.SetVirtualPath(virtualPath)
        MyBase.SetPhysicalPath(physicalPath)

        defaultDocs = defaultDocuments
        restrictedheirs = restrictedDirs
        MyBase.SetRequireAuthentication(requireAuthentication)

        MyBase.SetHostBridge(New ServerBridge(Me))

        auth_realm = realm

        If port <> 80 Then
            _rootUrl &= ":" & port.ToString
        End If
        _rootUrl += virtualPath
        appManager = ApplicationManager.GetApplicationManager
    End Sub

    ' App_Themes stays open: the compiled theme links its style sheets from there into every page.
    Public Shared DefaultRestrictedDirs As String() = {"/bin", "/obj", "/App_Data", "/Properties", "/packages"}
    Public Shared DefaultDefaultDocuments As String() = {"default.aspx", "default.asmx", "Default.htm", "Default.html", "index.htm"}
#End Region

    ''' <summary>
    ''' A fresh GUID for each Server, used as the application id for CreateObject, StopObject and
    ''' ShutdownApplication, so two servers in one process do not share a hosted application.
    ''' </summary>
    Private objectUrl As String = Guid.NewGuid().ToString()

#Region "Actions"
    Private prefixes As New ArrayList
    Private username As WindowsIdentity
    Private factory As IAppHost
    Private hostLock As New Object
    Private baseUrl As String
    Private _rootUrl As String
    Private defaultDocs As String()
    Private restrictedheirs As String()
    Private auth_realm As String
    ''' <summary>
    ''' This field has no initializer, so it passes 0 to LogonUser as the logon provider.
    ''' </summary>
    Private LOGON32_PROVIDER_DEFAULT As Integer
    Private LOGON32_LOGON_INTERACTIVE As Integer = 2
    Private LOGON32_LOGON_NETWORK As Integer = 3


    <DllImport("advapi32.dll", SetLastError:=True)> _
    Private Shared Function LogonUser(ByVal lpszUsername As [String], _
        ByVal lpszDomain As [String], ByVal lpszPassword As [String], _
        ByVal dwLogonType As Integer, ByVal dwLogonProvider As Integer, _
        ByRef phToken As IntPtr) As Integer
    End Function

    <DllImport("advapi32.dll")> _
    Private Shared Function DuplicateToken(ByVal ExistingTokenHandle As IntPtr, _
           ByVal ImpersonationLevel As Integer, _
           ByRef DuplicateTokenHandle As IntPtr) As Integer
    End Function

    Public ReadOnly Property RootUrl() As String
        Get
            Return _rootUrl
        End Get
    End Property

    Public Sub AddPrefix(ByVal prefix As String, ByVal port As Integer, ByVal virtualPath As String)
        If Not prefix.StartsWith("http://") AndAlso Not prefix.StartsWith("https://") Then
            prefix = "http://" & prefix
        End If
        prefix = prefix.TrimEnd("/"c)
        If Not virtualPath.StartsWith("") Then
            virtualPath = "" & virtualPath
        End If
        If Not virtualPath.EndsWith("") Then
            virtualPath &= ""
        End If
        prefixes.Add(prefix & ":" & port.ToString & virtualPath)
    End Sub

    ''' <summary>
    ''' Logs the user on through Win32 and keeps a duplicated token's identity for the next host
    ''' build. It returns True on success. On either failure it prints a red console line and
    ''' returns False, and any earlier identity stays in place. If it is never called, Start uses
    ''' the identity of this process.
    ''' </summary>
    Public Function SetWindowsIdentity(ByVal user As String, _
                                       ByVal password As String, _
                                       ByVal domain As String) As Boolean
        Dim tokenHandle As New IntPtr(0)
        Dim dupeTokenHandle As New IntPtr(0)

        Dim selectedLogonType As Integer = LOGON32_LOGON_INTERACTIVE
        ' Network logon is chosen only when the domain is not this machine's name and the machine
        ' reports a DNS domain; a local account, or a machine in no domain, gets interactive
        ' logon.
        If domain <> System.Environment.MachineName AndAlso _
            Not String.IsNullOrEmpty(System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().DomainName) Then
            selectedLogonType = LOGON32_LOGON_NETWORK
        End If

        Dim returnValue As Integer = LogonUser(user, domain, password, _
                                               selectedLogonType, _
                                               LOGON32_PROVIDER_DEFAULT, _
                                               tokenHandle)
        If returnValue <> 0 Then
            returnValue = DuplicateToken(tokenHandle, 2, dupeTokenHandle)
            If returnValue <> 0 Then
                username = New System.Security.Principal.WindowsIdentity(dupeTokenHandle)
                Return True
            Else
                Console.ForegroundColor = ConsoleColor.Red
                Console.WriteLine("Window Identity is broken.")
                Console.ResetColor()
            End If
        Else
            Console.ForegroundColor = ConsoleColor.Red
            Console.WriteLine("Logon error #{0}", Marshal.GetLastWin32Error())
            Console.ResetColor()
        End If
        Return False
    End Function

    ''' <summary>
    ''' Blocks the caller until Stop. A startup failure is not thrown: it sets Errored and
    ''' StartException and returns at once, so callers must check them.
    ''' </summary>
    Public Sub Start()
        Try

            If username Is Nothing Then
                Me.username = WindowsIdentity.GetCurrent
            End If
            createSearchFile()
            shutdownInProgress = False
            CreateNewAppDomain()
            SetStarted(True)
        Catch ex As Exception
            Me.SetErrored(True)
            Me.SetStartException(ex)
            Exit Sub
        End Try


        ' Errored is set only during startup, so once the server is running this loop ends only
        ' through Stop.
        While (Not shutdownInProgress And Not Errored)
            Threading.Thread.Sleep(1000)
            ' Stop takes the same lock, so a pass never rebuilds or polls the host while or
            ' after Stop tears it down.
            SyncLock hostLock
                If shutdownInProgress Then Exit While
                Try
                    ' The rebuild sits inside the Try, so a failed rebuild is handled like any
                    ' other host failure and is retried on the next pass.
                    If factory Is Nothing Then CreateNewAppDomain()
                    If factory.GetLastException IsNot Nothing Then
                        Throw factory.GetLastException
                    End If
                Catch ex As System.Net.HttpListenerException
                    ' Listener failures are not reported, and dropping the factory makes the next
                    ' pass build a new host.
                    factory = Nothing
                Catch ex As System.AppDomainUnloadedException
                    factory = Nothing
                    Threading.Thread.Sleep(1000)
                Catch ex As Exception
                    factory = Nothing
                    ' Other failures also drop the host but are reported through the Error event,
                    ' and ThrowError raises it even during shutdown.
                    ThrowError(ex)
                End Try
            End SyncLock
        End While

    End Sub

    Public Sub [Stop]()
        ' Set before waiting on the lock, so a loop pass blocked on hostLock sees it and exits
        ' without rebuilding.
        shutdownInProgress = True
        SyncLock hostLock
            If factory IsNot Nothing Then
                Try
                    ' The host is disposed and its object stopped before its application is shut
                    ' down: the application domain unloads asynchronously after ShutdownApplication,
                    ' and a call into it while it unloads aborts the calling thread.
                    ' The factory is cleared even if a step fails.
                    factory.Dispose()
                    appManager.StopObject(objectUrl, GetType(IAppHost))
                    appManager.ShutdownApplication(objectUrl)
                Catch ex As Exception
                    Console.WriteLine("Error while shutting down app domain: {0}", ex.ToString)
                Finally
                    factory = Nothing
                End Try
            End If
        End SyncLock
        ' removeSearchFile swallows only IOException, so any other exception leaves Stop before
        ' Started is cleared.
        removeSearchFile()
        SetStarted(False)
    End Sub

    Private Sub createSearchFile()
        ' Creates the __BOTR_ folder under the site if needed and copies _doSearch.aspx into it,
        ' replacing any earlier copy.
        Dim searchFolder As String = IO.Path.Combine(MyBase.PhysicalPath, "__BOTR_")
        If Not IO.Directory.Exists(searchFolder) Then
            IO.Directory.CreateDirectory(searchFolder)
        End If
        Dim physSearchFile As String = IO.Path.Combine(searchFolder, "_doSearch.aspx")
        Try
            IO.File.Copy("\_doSearch.aspx", physSearchFile, True)
        Catch ex As Exception
            ' A failed copy is ignored except when authentication is required on a Unix platform;
            ' in that case the wrapped exception makes Start fail and set Errored.
            If MyBase.RequireAuthentication And System.Environment.OSVersion.Platform = PlatformID.Unix Then
                Throw New Exception(String.Format("Serivce Account does not have permission to write file to folder: {0}", searchFolder), ex)
            End If
        End Try
    End Sub

    Private Sub removeSearchFile()
        Try
            IO.File.Delete(IO.Path.Combine(IO.Path.Combine(MyBase.PhysicalPath, "__BOTR_"), "_doSearch.aspx"))
        Catch ex As IOException

        End Try

    End Sub

    Private Function CreateNewAppDomain() As IAppHost
        ' Builds a host only when none exists. The assembly must be in bin before CreateObject
        ' loads the type into the site's domain, and the host gets its settings and identity
        ' before Start. If a step after CreateObject throws, factory is already set; inside the
        ' polling loop the catch handlers clear it.
        If factory Is Nothing Then
            copyHostAssembly()
            factory = appManager.CreateObject(objectUrl, GetType(IAppHost), MyBase.VirtualPath, MyBase.PhysicalPath, False)
            factory.CreateHost(baseUrl, MyBase.Port, Me.RequireAuthentication, auth_realm, defaultDocs, restrictedheirs, prefixes, MyBase.GetHostBridge())
            factory.SetIdentity(username)
            factory.Start()
        End If
        Return factory
    End Function

    ''' <summary>
    ''' The host is created inside the site's application domain, which loads assemblies from the
    ''' site's bin folder, so this assembly is copied there when it is missing or differs.
    ''' </summary>
    Private Sub copyHostAssembly()
        Dim source As String = GetType(IAppHost).Assembly.Location
        Dim binFolder As String = IO.Path.Combine(MyBase.PhysicalPath, "bin")
        Dim target As String = IO.Path.Combine(binFolder, IO.Path.GetFileName(source))
        ' Compares the full contents, so a rebuilt assembly with the same name is copied again;
        ' CreateDirectory does nothing if bin already exists.
        If IO.File.Exists(target) AndAlso IO.File.ReadAllBytes(target).SequenceEqual(IO.File.ReadAllBytes(source)) Then
            Exit Sub
        End If
        IO.Directory.CreateDirectory(binFolder)
        IO.File.Copy(source, target, True)
    End Sub

#End Region
End Class
