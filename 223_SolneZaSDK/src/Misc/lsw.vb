Imports System.Runtime.InteropServices

#Region " lsw.uPnP "

Namespace Misc
''' <summary>
''' Finds a single UPnP router through Mono.Nat and maps ports on it. All state is shared across the
''' process.
''' </summary>
Public Class uPnP

    ''' <summary>
    ''' These values are passed straight into Mono.Nat calls as its protocol, so 0 and 1 must line
    ''' up with Mono.Nat's TCP and UDP.
    ''' </summary>
    Public Enum IpProtocol As Integer
        TCP = 0
        UDP
    End Enum

    ''' <summary>
    ''' True means discovery was started, not that a device was found.
    ''' </summary>
    Private Shared _initialized As Boolean = False

    ' The device
    Private Shared _Device As Mono.Nat.INatDevice

    ' Timer that periodically asks listeners to verify their forwarded ports
    Private Shared WithEvents _Timer As Timers.Timer

    ' Writer for the debug log, kept so it can be closed when replaced or when discovery stops
    Private Shared _LogWriter As IO.StreamWriter


    ' Once we have been initialized, we know whether or not we can ever find
    ' a device. So we want to know when we are initialized so we know if our busywait on device
    ' presence will be able to succeed.
    Public Shared ReadOnly Property Initialized As Boolean
        Get
            Return _initialized
        End Get
    End Property

    Public Shared ReadOnly Property DeviceDetected As Boolean
        Get
            Return _Device IsNot Nothing
        End Get
    End Property

    ' Start looking for devices.
    Public Shared Sub StartDiscovery()
        ' The log is only set up in debug mode. FileMode.Create truncates it on each call, and
        ' ReadWrite sharing lets it be read while it is still being written.
        If Utility.IsDebugEnabled() Then
            ' set up the NatUtility's logging stream
            Dim file_path As String = IO.Path.Combine(Utility.GetLogPath(), "uPnP.log")
            If _LogWriter IsNot Nothing Then _LogWriter.Dispose()
            Dim stream As New IO.FileStream(file_path, _
                                            IO.FileMode.Create, _
                                            IO.FileAccess.Write, _
                                            IO.FileShare.ReadWrite)
            Dim writer As New IO.StreamWriter(stream) With {.AutoFlush = True}
            Mono.Nat.NatUtility.Logger = writer
            _LogWriter = writer
        End If

        ' Removing the handlers first keeps repeated calls to StartDiscovery from attaching them
        ' twice, which would run _FoundDevice twice per event. Removing a handler that is not
        ' attached does nothing.
        RemoveHandler Mono.Nat.NatUtility.DeviceFound, AddressOf _FoundDevice
        RemoveHandler Mono.Nat.NatUtility.DeviceLost, AddressOf _LostDevice
        AddHandler Mono.Nat.NatUtility.DeviceFound, AddressOf _FoundDevice
        AddHandler Mono.Nat.NatUtility.DeviceLost, AddressOf _LostDevice
        Mono.Nat.NatUtility.StartDiscovery()
        If _Device IsNot Nothing AndAlso _Timer Is Nothing Then
            _Timer = New Timers.Timer(120000)
            _Timer.AutoReset = True
            _Timer.Start()
        End If
        _initialized = True
    End Sub

    ' Stop looking for devices.
    Public Shared Sub StopDiscovery()
        ' StopDiscovery stops the periodic event, but the stored device is kept, so DeviceDetected
        ' stays True afterwards.
        If _Timer IsNot Nothing Then
            _Timer.Stop()
            _Timer = Nothing
        End If
        Mono.Nat.NatUtility.StopDiscovery()
        If _LogWriter IsNot Nothing Then
            Mono.Nat.NatUtility.Logger = Nothing
            _LogWriter.Dispose()
            _LogWriter = Nothing
        End If
        _initialized = False
    End Sub

    ' Waits for a device for the given number of ms
    ' Returns true if we found a device, false on timeout
    Public Shared Function WaitForDevice(ByVal wait As Integer) As Boolean
        Dim stopwatch As New Stopwatch()
        stopwatch.Start()
        Dim timespan As TimeSpan
        Dim result As Boolean
        Do
            ' The loop polls every 100 ms and always sleeps at least once, so a wait of 0 still
            ' takes about 100 ms. A timeout can overrun by up to one poll.
            Threading.Thread.Sleep(100)
            result = DeviceDetected
            timespan = stopwatch.Elapsed
        Loop Until result Or timespan.TotalMilliseconds > wait

        ' This reads the flag again, so a device found during the last sleep still returns True.
        Return DeviceDetected
    End Function

    ''' <summary>
    ''' Gets the device.
    ''' </summary>
    ''' <value>The device.</value>
    Public Shared ReadOnly Property Device As Mono.Nat.INatDevice
        Get
            Return _Device
        End Get
    End Property

    Private Shared Sub _FoundDevice(ByVal sender As Object, ByVal ea As Mono.Nat.DeviceEventArgs)
        ' Only the first device found is kept and later ones are ignored. The timer is created
        ' only here, so VerifyForwardedPorts never fires until a device is found.
        If _Device Is Nothing Then
            _Device = ea.Device
            RaiseEvent DeviceFound(sender, ea)
            ' 120000 ms is two minutes. With AutoReset it fires repeatedly until StopDiscovery.
            _Timer = New Timers.Timer(120000)
            _Timer.AutoReset = True
            _Timer.Enabled = True
            _Timer.Start()
        End If
    End Sub

    ''' <summary>
    ''' A lost device is not cleared, so Device keeps pointing at it.
    ''' </summary>
    Private Shared Sub _LostDevice(ByVal sender As Object, ByVal ea As Mono.Nat.DeviceEventArgs)
        ' Device lost. Boo.
    End Sub

    ''' <summary>
    ''' The call blocks on the router and swallows all errors, so the caller gets no sign whether
    ''' the mapping was made.
    ''' </summary>
    Public Shared Sub CreatePortMap(ByVal protocol As IpProtocol, ByVal privatePort As Integer, ByVal publicPort As Integer)
        Try
            If Device Is Nothing Then
                If Utility.IsDebugEnabled() Then LogManager.WriteDebug("Can't map port; no device found")
            Else
                Try
                    ' A failed lookup is ignored so that the mapping is still attempted. An
                    ' existing mapping on the same public port is deleted first so the new one can
                    ' replace it.
                    Dim ConflictingMap As Mono.Nat.Mapping = Device.GetSpecificMapping(protocol, publicPort)
                    If ConflictingMap.PublicPort = publicPort Then
                        ' Mapping conflict
                        DeletePortMap(protocol, privatePort, publicPort)
                    End If
                Catch
                End Try

                ' IMPORTANT: This is blocking and should not be called from the UI thread
                Device.CreatePortMap(New Mono.Nat.Mapping(protocol, privatePort, publicPort))
                LogManager.WriteDebug("Mapped public port {0} to private port {1}", publicPort, privatePort)
            End If
        Catch ex As Exception
            If Utility.IsDebugEnabled() Then LogManager.WriteError(ex, protocol, privatePort, publicPort)
            ' NOTE: We intentionally swallow the exception here
        End Try
    End Sub

    ''' <summary>
    ''' Meant to be called from a VerifyForwardedPorts handler to restore a mapping the router has
    ''' dropped. Errors are swallowed.
    ''' </summary>
    Public Shared Sub VerifyForwardedPort(ByVal protocol As IpProtocol, ByVal privatePort As Integer, ByVal publicPort As Integer)
        Try
            If Device IsNot Nothing Then
                Dim ConflictingMap As Mono.Nat.Mapping = Device.GetSpecificMapping(protocol, publicPort)
                ' A public port of zero or less is taken to mean the router no longer holds the
                ' mapping.
                If ConflictingMap.PublicPort <= 0 Then
                    ' Our port is gone!
                    Device.CreatePortMap(New Mono.Nat.Mapping(protocol, privatePort, publicPort))
                    LogManager.WriteDebug("Mapped public port {0} to private port {1}", publicPort, privatePort)
                End If
            End If
        Catch ex As System.NotSupportedException
            Try
                CreatePortMap(protocol, privatePort, publicPort)
            Catch ex2 As Exception
                If Utility.IsDebugEnabled() Then LogManager.WriteError(ex, protocol, privatePort, publicPort)
                ' NOTE: We intentionally swallow the exception here
            End Try
        Catch ex As Exception
            If Utility.IsDebugEnabled() Then LogManager.WriteError(ex, protocol, privatePort, publicPort)
            ' NOTE: We intentionally swallow the exception here
        End Try
    End Sub

    ''' <summary>
    ''' Blocks on the router and swallows all errors.
    ''' </summary>
    Public Shared Sub DeletePortMap(ByVal protocol As IpProtocol, ByVal privatePort As Integer, ByVal publicPort As Integer)
        Try
            If Device Is Nothing Then
                If Utility.IsDebugEnabled() Then LogManager.WriteDebug("Can't map port; no device found")
            Else
                Dim ConflictingMap As Mono.Nat.Mapping = Device.GetSpecificMapping(protocol, publicPort)
                ' The delete is only sent when the router reports a mapping on this public port.
                If ConflictingMap.PublicPort > 0 Then
                    ' IMPORTANT: This is blocking and should not be called from the UI thread
                    Device.DeletePortMap(New Mono.Nat.Mapping(protocol, privatePort, publicPort))
                    LogManager.WriteDebug("Unmapped public port {0} to private port {1}", publicPort, privatePort)
                End If
            End If
        Catch ex As Exception
            If Utility.IsDebugEnabled() Then LogManager.WriteError(ex, protocol, privatePort, publicPort)
            ' NOTE: We intentionally swallow the exception here
        End Try
    End Sub

    Public Shared Sub PrintPortMaps()
        Dim maps As Mono.Nat.Mapping() = Device.GetAllMappings()
        If maps Is Nothing Then
            Console.WriteLine("No port-map entries were returned")
        Else
            Console.WriteLine("The device returned {0} port maps", maps.Length)

            For Each Map As Mono.Nat.Mapping In maps
                Console.WriteLine("Type: {0}, public: {1}, private: {2}, expiration: {3}", Map.Protocol.ToString(), Map.PublicPort, Map.PrivatePort, Map.Expiration)
            Next
        End If
    End Sub

    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a thread pool thread, so handlers of
    ''' VerifyForwardedPorts must not touch UI controls directly.
    ''' </summary>
    Private Shared Sub _Timer_Elapsed(ByVal sender As Object, ByVal e As Timers.ElapsedEventArgs) Handles _Timer.Elapsed
        RaiseEvent VerifyForwardedPorts(sender, e)
    End Sub

    Public Shared Event DeviceFound(ByVal sender As Object, ByVal e As Mono.Nat.DeviceEventArgs)
    ''' <summary>
    ''' Raised every two minutes once a device has been found. It is raised on a thread pool thread.
    ''' </summary>
    Public Shared Event VerifyForwardedPorts(ByVal sender As Object, ByVal e As System.EventArgs)

End Class
End Namespace

#End Region

#Region " lsw.WindowsFirewall "

Namespace Misc
''' <summary>
''' Opens and closes Windows Firewall rules for programs and ports, and blocks lists of addresses.
''' On version 6 and later it works through firewall rules, and on older systems through the current
''' profile.
''' </summary>
Public Class WindowsFirewall

    ''' <summary>
    ''' The IP protocol of a firewall rule.
    ''' </summary>
    ''' <remarks>
    ''' The values for the enumeration are the actual Window Firewall's constants.
    ''' </remarks>
    Public Enum IpProtocol As Integer
        ''' <summary>
        ''' These values are cast directly to NET_FW_IP_PROTOCOL_ and assigned to rule protocols, so
        ''' they must stay equal to the firewall's own numbers.
        ''' </summary>
        ANY = 256
        TCP = 6
        UDP = 17
    End Enum

    Private Shared mgr As NetFwTypeLib.INetFwMgr = Nothing

    ''' <summary>
    ''' Acquires the Windows Firewall Manager object to be used to interact with Windows Firewall.
    ''' </summary>
    ''' <returns>The Windows Firewall Manager for subsequent use interacting with the firewall.</returns>
    ''' <remarks></remarks>
    Public Shared Function GetFirewallManager() As NetFwTypeLib.INetFwMgr

        ' The manager is created on first use and reused for all later calls.
        If mgr Is Nothing Then
            ' Get the constructed type from the COM GUIDs
            Dim mgrType As Type = Type.GetTypeFromCLSID(New Guid("{304CE942-6E39-40D8-943A-B913C40C9CD4}"))

            ' Construct an instance of the Windows Firewall Manager
            mgr = DirectCast(Activator.CreateInstance(mgrType), NetFwTypeLib.INetFwMgr)
        End If

        Return mgr
    End Function

    Public Shared Sub AddAllowedProgram(ByVal executable As String)
        ' Add a program for which we want to allow connections through Windows Firewall
        ' by default the title is the executable name
        AddAllowedProgram(executable, IO.Path.GetFileNameWithoutExtension(executable))
    End Sub

    ''' <summary>
    ''' Adds an executable to the Windows Firewall's list of allowed programs.
    ''' </summary>
    ''' <param name="executable">The full path to the executable to allow through the firewall.</param>
    ''' <param name="title">The title to use for the allowable program</param>
    ''' <remarks></remarks>
    Public Shared Sub AddAllowedProgram(ByVal executable As String, ByVal title As String)
        Try
            If Enabled Then
                ' Version 6 and above uses the INetFwPolicy2 rule API. Older systems only have the
                ' per-profile lists of the INetFwMgr API.
                If Environment.OSVersion.Version.Major >= 6 Then
                    Dim fwPolicy2 As NetFwTypeLib.INetFwPolicy2
                    fwPolicy2 = DirectCast(Activator.CreateInstance(Type.GetTypeFromProgID("HNetCfg.FWPolicy2")), NetFwTypeLib.INetFwPolicy2)
                    Try
                        ' The firewall allows several rules with the same name, so any rule with
                        ' this title and any rule for this executable is removed first. Re-adding
                        ' then replaces the old rule instead of duplicating it. A failed removal
                        ' is ignored.
                        fwPolicy2.Rules.Remove(title)
                    Catch
                    End Try
                    RemoveAllowedProgram(executable)
                    ' Create a new Windows Firewall rule
                    Dim RuleObj As NetFwTypeLib.INetFwRule
                    RuleObj = DirectCast(Activator.CreateInstance(Type.GetTypeFromProgID("HNetCfg.FWRule")), NetFwTypeLib.INetFwRule)

                    ' Set the Action type
                    RuleObj.Action = NetFwTypeLib.NET_FW_ACTION_.NET_FW_ACTION_ALLOW
                    ' Set the name of the rule and the executable file
                    RuleObj.Name = title
                    RuleObj.ApplicationName = executable
                    RuleObj.InterfaceTypes = "All"
                    ' Set the traffic direction (inbound)
                    RuleObj.Direction = NetFwTypeLib.NET_FW_RULE_DIRECTION_.NET_FW_RULE_DIR_IN
                    ' Set the rule to be enabled
                    RuleObj.Enabled = True

                    ' Set the rule grouping for theh inbound rules
                    RuleObj.Grouping = "cPanel Inbound Rules"

                    ' Add the new rule
                    fwPolicy2.Rules.Add(RuleObj)
                Else
                    ' Retrieve the firewall manager
                    Dim fwMgr As NetFwTypeLib.INetFwMgr = GetFirewallManager()

                    ' Create the rule, initializing its parameters
                    Dim app_rule As NetFwTypeLib.INetFwAuthorizedApplication = New NetFwTypeLib.FwAuthorizedApplication()

                    app_rule.Name = title
                    app_rule.ProcessImageFileName = executable
                    app_rule.Scope = NetFwTypeLib.NET_FW_SCOPE_.NET_FW_SCOPE_ALL
                    app_rule.IpVersion = NetFwTypeLib.NET_FW_IP_VERSION_.NET_FW_IP_VERSION_ANY
                    app_rule.Enabled = True

                    ' Add the rule to the firewall
                    fwMgr.LocalPolicy.CurrentProfile.AuthorizedApplications.Add(app_rule)
                End If
            End If
        Catch e As Exception
            LogManager.WriteError(e)
        End Try
    End Sub

    ''' <summary>
    ''' Registers the given executable within the firewall, opening up the given ports for communication with the given IP.
    ''' </summary>
    ''' <param name="executable">The full path to the executable to register with the firewall.</param>
    ''' <param name="ip">The IP address to which the incoming rules bind.</param>
    ''' <param name="ports">The collection of ports to open up for the executable</param>
    ''' <param name="title">The title to use for the allowable program</param>
    Public Shared Sub AddAllowedProgramAndPorts(ByVal executable As String, ByVal ip As String, ByVal ports As List(Of Integer), ByVal title As String)

        ' Add the executable to the firewall
        AddAllowedProgram(executable, String.Format("{0} ({1})", title, "Inbound"))

        ' Open each port
        For Each port As Integer In ports
            ' Open the port for UDP
            AddAllowedPort(ip, port, IpProtocol.UDP, String.Format("{0} on Port {1}/UDP", title, port))
            ' Open the port for TCP
            AddAllowedPort(ip, port, IpProtocol.TCP, String.Format("{0} on Port {1}/TCP", title, port))
        Next port
    End Sub

    ''' <summary>
    ''' Removes an allowable program from the Firewall policy
    ''' </summary>
    ''' <param name="executable">The executable absolute path</param>
    ''' <remarks></remarks>
    Public Shared Sub RemoveAllowedProgram(ByVal executable As String)
        Try
            If Enabled Then
                Dim fwPolicy2 As NetFwTypeLib.INetFwPolicy2
                Dim RuleObj As NetFwTypeLib.INetFwRule
                If Environment.OSVersion.Version.Major >= 6 Then
                    fwPolicy2 = DirectCast(Activator.CreateInstance(Type.GetTypeFromProgID("HNetCfg.FWPolicy2")), NetFwTypeLib.INetFwPolicy2)
                    ' Paths are compared without regard to case, so the same executable written
                    ' with different capitals still matches.
                    For Each RuleObj In fwPolicy2.Rules
                        If Not RuleObj.ApplicationName Is Nothing AndAlso RuleObj.ApplicationName.Equals(executable, StringComparison.CurrentCultureIgnoreCase) Then
                            Try
                                fwPolicy2.Rules.Remove(RuleObj.Name)
                            Catch
                            End Try

                        End If
                    Next
                Else
                    ' Retrieve the firewall manager
                    Dim fwMgr As NetFwTypeLib.INetFwMgr = GetFirewallManager()

                    ' Remove the rule from the firewall
                    Try
                        ' The older API identifies an authorized application by its image path,
                        ' not by its title.
                        fwMgr.LocalPolicy.CurrentProfile.AuthorizedApplications.Remove(executable)
                    Catch
                    End Try
                End If
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the given executable rule from Windows Firewall and closes the appropriate ports.
    ''' </summary>
    ''' <param name="executable">The full path to the executable which to remove via the firewall.</param>
    ''' <param name="ip">The IP address which to unbind from the rules.</param>
    ''' <param name="ports">The collection of ports to close for the executable.</param>
    ''' <param name="title">The title of the allowable program.</param>
    Public Shared Sub RemoveAllowedProgramAndPorts(ByVal executable As String, ByVal ip As String, ByVal ports As List(Of Integer), ByVal title As String)
        ' Retrieve the firewall policy
        Dim fwPolicy2 As NetFwTypeLib.INetFwPolicy2 = Nothing
        Try
            fwPolicy2 = DirectCast(Activator.CreateInstance(Type.GetTypeFromProgID("HNetCfg.FWPolicy2")), NetFwTypeLib.INetFwPolicy2)
        Catch
        End Try
        RemoveAllowedProgram(executable)

        For Each port As Integer In ports
            Try
                ' These names must match the format used by AddAllowedProgramAndPorts, or the
                ' titled rules are left behind.
                fwPolicy2.Rules.Remove(String.Format("{0} on Port {1}/UDP", title, port))
            Catch
            End Try

            Try
                fwPolicy2.Rules.Remove(String.Format("{0} on Port {1}/TCP", title, port))
            Catch
            End Try

            ' These calls remove every rule with this port and protocol bound to the IP or to no
            ' address, not only the titled rules removed above.
            RemoveAllowedPort(ip, port, IpProtocol.TCP)
            RemoveAllowedPort(ip, port, IpProtocol.UDP)
        Next port
    End Sub

    ''' <summary>
    ''' Adds the given port and protocol to the Window's Firewall list of allowed ports.
    ''' </summary>
    ''' <param name="port">The port to add to the firewall.</param>
    ''' <param name="protocol">The protocol on the port to add to the firewall.</param>
    ''' <remarks></remarks>
    Public Shared Sub AddAllowedPort(ByVal port As Integer, ByVal protocol As IpProtocol)
        ' Default title example: port 25565 with TCP gives "SDK: Open Port: 25565/TCP".
        AddAllowedPort(port, protocol, String.Format("SDK: Open Port: {0}/{1}", port, protocol.ToString().ToUpper()))
    End Sub

    ''' <summary>
    ''' Overloads the AddAllowedPort function, providing a custom title.
    ''' </summary>
    ''' <param name="port">The port to add to the firewall.</param>
    ''' <param name="protocol">The protocol on the port to add to the firewall.</param>
    ''' <param name="title">The title which to give the port binding.</param>
    ''' <remarks></remarks>
    Public Shared Sub AddAllowedPort(ByVal port As Integer, ByVal protocol As IpProtocol, ByVal title As String)
        ' An empty IP makes the rule apply to all local addresses.
        AddAllowedPort(String.Empty, port, protocol, title)
    End Sub

    ''' <summary>
    ''' Adds the given port (bound to the given IP address) and protocol to the Window's Firewall list of allowed ports
    ''' intend for use instead of UPnP.
    ''' </summary>
    ''' <param name="ip">The IP address which to bind the allowed ports.</param>
    ''' <param name="port">The port to add to the firewall.</param>
    ''' <param name="protocol">The protocol on the port to add to the firewall.</param>
    ''' <param name="title">The title which to give the port binding.</param>
    Public Shared Sub AddAllowedPort(ByVal ip As String, ByVal port As Integer, ByVal protocol As IpProtocol, ByVal title As String)
        Try
            If Enabled Then
                If Environment.OSVersion.Version.Major >= 6 Then
                    Dim fwPolicy2 As NetFwTypeLib.INetFwPolicy2
                    fwPolicy2 = DirectCast(Activator.CreateInstance(Type.GetTypeFromProgID("HNetCfg.FWPolicy2")), NetFwTypeLib.INetFwPolicy2)
                    Try
                        ' An old rule with the same title is removed first so that re-adding the
                        ' port replaces it rather than adding a duplicate.
                        fwPolicy2.Rules.Remove(title)
                    Catch
                    End Try
                    ' Create a new Windows Firewall rule
                    Dim RuleObj As NetFwTypeLib.INetFwRule
                    RuleObj = DirectCast(Activator.CreateInstance(Type.GetTypeFromProgID("HNetCfg.FWRule")), NetFwTypeLib.INetFwRule)

                    ' Set the Action type
                    RuleObj.Action = NetFwTypeLib.NET_FW_ACTION_.NET_FW_ACTION_ALLOW
                    ' Set the name of the port
                    RuleObj.Name = title
                    ' Set the protocol
                    RuleObj.Protocol = protocol
                    ' An empty IP leaves LocalAddresses unset, so the rule applies to every local
                    ' address.
                    If Not String.IsNullOrEmpty(ip) Then
                        RuleObj.LocalAddresses = ip
                    End If
                    ' The port number is converted to a string here, e.g. 27015 becomes "27015".
                    RuleObj.LocalPorts = port
                    RuleObj.InterfaceTypes = "All"
                    ' Set the traffic direction (inbound)
                    RuleObj.Direction = NetFwTypeLib.NET_FW_RULE_DIRECTION_.NET_FW_RULE_DIR_IN
                    ' Set the rule to be enabled
                    RuleObj.Enabled = True

                    ' Set the rule grouping for theh inbound rules
                    RuleObj.Grouping = "cPanel Inbound Rules"

                    ' Add the new rule
                    fwPolicy2.Rules.Add(RuleObj)
                Else
                    ' Retrieve the firewall manager
                    Dim fwMgr As NetFwTypeLib.INetFwMgr = GetFirewallManager()

                    ' Create the port to open
                    Dim port_to_open As NetFwTypeLib.INetFwOpenPort _
                        = DirectCast(Activator.CreateInstance( _
                         Type.GetTypeFromProgID("HNetCfg.FWOpenPort")), NetFwTypeLib.INetFwOpenPort)

                    ' Set the name of the port
                    port_to_open.Name = title
                    ' Set the port number
                    port_to_open.Port = port
                    ' Set the scope
                    port_to_open.Scope = NetFwTypeLib.NET_FW_SCOPE_.NET_FW_SCOPE_ALL
                    ' Set the protocol
                    port_to_open.Protocol = CType(protocol, NetFwTypeLib.NET_FW_IP_PROTOCOL_)
                    ' Set the IP Version (defaults to all)
                    port_to_open.IpVersion = NetFwTypeLib.NET_FW_IP_VERSION_.NET_FW_IP_VERSION_ANY
                    ' Set port to be enabled
                    port_to_open.Enabled = True

                    ' Add the port to the globally opened ports
                    fwMgr.LocalPolicy.CurrentProfile.GloballyOpenPorts.Add(port_to_open)
                End If
            End If
        Catch e As Exception
            LogManager.WriteError(e, ip, port, protocol, title)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the given port and protocol from Windows Firewall.
    ''' </summary>
    ''' <param name="ip">The IP to which the port is bound.</param>
    ''' <param name="port">The port number which to remove from the firewall.</param>
    ''' <param name="protocol">The protocol on the port providing access to the port to remove from the firewall.</param>
    ''' <remarks></remarks>
    Public Shared Sub RemoveAllowedPort(ByVal ip As String, ByVal port As Integer, ByVal protocol As IpProtocol)
        Try
            ' A null IP is turned into an empty string so the StartsWith check below cannot fail
            ' on it.
            If ip Is Nothing Then ip = String.Empty
            If Enabled Then

                If Environment.OSVersion.Version.Major >= 6 Then
                    Dim fwPolicy2 As NetFwTypeLib.INetFwPolicy2
                    fwPolicy2 = DirectCast(Activator.CreateInstance(Type.GetTypeFromProgID("HNetCfg.FWPolicy2")), NetFwTypeLib.INetFwPolicy2)
                    For Each RuleObj As NetFwTypeLib.INetFwRule In fwPolicy2.Rules
                        ' LocalPorts is compared as a whole string, so rules with a port range or
                        ' list such as "80,443" are never matched for port 80.
                        If Not RuleObj.LocalPorts Is Nothing AndAlso RuleObj.LocalPorts = CStr(port) AndAlso RuleObj.Protocol = _
                                protocol Then
                            If String.IsNullOrEmpty(RuleObj.LocalAddresses) OrElse RuleObj.LocalAddresses = "*" OrElse RuleObj.LocalAddresses.StartsWith(ip & "/") Then
                                Try
                                    fwPolicy2.Rules.Remove(RuleObj.Name)
                                Catch
                                End Try
                            End If
                        End If
                    Next
                Else
                    ' Retrieve the firewall manager
                    Dim fwMgr As NetFwTypeLib.INetFwMgr = GetFirewallManager()
                End If
            End If
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    Public Shared Property Enabled() As Boolean
        Get
            Try
                ' Any failure reads as False. A COMException returns False silently, other
                ' exceptions are logged and the getter falls through to its default of False.
                ' Every add or remove method then does nothing.
                Return GetFirewallManager().LocalPolicy.CurrentProfile.FirewallEnabled
            Catch ex As COMException
                Return False
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Get
        Set(value As Boolean)
            Try
                GetFirewallManager().LocalPolicy.CurrentProfile.FirewallEnabled = value
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Set
    End Property


    ''' <summary>
    ''' Add a rule to block IP addresses
    ''' </summary>
    ''' <param name="title">The title of the rule </param>
    ''' <param name="ips">The list of ip address to block </param>
    ''' <param name="append">append or override the list of ips</param>
    ''' <remarks></remarks>
    Public Shared Sub BanIps(ByVal title As String, ByVal ips As List(Of String), ByVal append As Boolean)
        ips = New List(Of String)(ips)
        For i As Integer = 0 To ips.Count - 1 'Reformat the ips to suit windows requirement
            ips(i) = ips(i) & "/32"
        Next

        Dim fwPolicy2 As NetFwTypeLib.INetFwPolicy2
        fwPolicy2 = DirectCast(Activator.CreateInstance(Type.GetTypeFromProgID("HNetCfg.FWPolicy2")), NetFwTypeLib.INetFwPolicy2)
        Dim RuleObj As NetFwTypeLib.INetFwRule = Nothing

        Try
            ' A missing rule surfaces as FileNotFoundException and leaves RuleObj as Nothing, so
            ' the code below creates a new rule.
            RuleObj = fwPolicy2.Rules.Item(title)
            ' When append is False, any existing rule of this title is removed and a fresh one is
            ' built from the given addresses only.
            If append = False And Not RuleObj Is Nothing Then
                fwPolicy2.Rules.Remove(title)
                RuleObj = Nothing
            End If
        Catch ex As IO.FileNotFoundException
        End Try

        ' With an empty list and append False, the old rule is removed and none is created, which
        ' lifts the whole ban. With append True nothing changes.
        If ips.Count > 0 Then
            If RuleObj Is Nothing Then ' if it exist, it will be appended depending on the value of 'append'
                RuleObj = DirectCast(Activator.CreateInstance(Type.GetTypeFromProgID("HNetCfg.FWRule")), NetFwTypeLib.INetFwRule)
                ' Set the Action type
                RuleObj.Action = NetFwTypeLib.NET_FW_ACTION_.NET_FW_ACTION_BLOCK
                ' Set the name of the rule
                RuleObj.Name = title
                ' Set the protocol (any)
                RuleObj.Protocol = IpProtocol.ANY
                RuleObj.InterfaceTypes = "All"
                ' Set the traffic direction (inbound)
                RuleObj.Direction = NetFwTypeLib.NET_FW_RULE_DIRECTION_.NET_FW_RULE_DIR_IN
                ' Set the rule to be enabled
                RuleObj.Enabled = True
                RuleObj.RemoteAddresses = String.Join(",", ips.ToArray)
                fwPolicy2.Rules.Add(RuleObj)
            Else
                ' append the addresses already in the rule
                Dim ips_deux As New List(Of String)(RuleObj.RemoteAddresses.Split(","c))
                ips.AddRange(ips_deux)
                RuleObj.RemoteAddresses = String.Join(",", ips.ToArray)
            End If
        End If
    End Sub

End Class
End Namespace

#End Region
