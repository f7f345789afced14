Imports System.IO
Imports SolneZa.GameHosting.SDK
Imports SolneZa.GameHosting.SDK.Automation
Imports SolneZa.GameHosting.SDK.Objects
Imports Service = SolneZa.GameHosting.SDK.Objects.Service

''' <summary>
''' The IP and ports of a new or switched service, and the other steps of a service's setup that
''' several jobs share (PunkBuster, fast download, links to the game's files).
''' </summary>
Partial Public Class AutomationProcesses

    ''' <summary>IP:port pairs chosen by running jobs of this monitor and not yet saved with their service.</summary>
    Private Shared ReadOnly _reservedPorts As New HashSet(Of String)
    Private _chosenIp As String
    Private _chosenPort As Integer

    ''' <summary>
    ''' Chooses the service's IP and ports: the IP and port asked for, or the first free game
    ''' port (from the game's default port, in steps of its increment) on the IP asked for, the
    ''' server's primary IP or, in turn, every IP of the server. The monitor says whether a
    ''' port is free under the game's unique-ports rule; ports other jobs hold are skipped.
    ''' Query and RCon ports keep the game's distance to the game port.
    ''' </summary>
    Private Sub FindIpAndPorts(ByVal service As Service, ByVal game As Game, ByVal createInfo As GameHostingCreateInfo, ByVal keepCurrentPorts As Boolean, ByVal progressStart As Short, ByVal progressEnd As Short)
        WriteLog(Resources.AutomationProcesses.Message_SearchingForIP, progressStart)
        Dim ports As GamePorts = game.Ports
        Dim ips As New List(Of String)
        If Not String.IsNullOrEmpty(createInfo.IpAddress) Then
            ips.Add(createInfo.IpAddress)
        ElseIf ports.OnlyUsePrimaryIP Then
            If String.IsNullOrEmpty(_server.PrimaryIp) Then Throw New Exception(Resources.AutomationProcesses.Message_PrimaryIpNotConfigured)
            ips.Add(_server.PrimaryIp)
        Else
            For Each serverIp As SolneZa.SDK.Objects.ServerIp In SolneZa.SDK.Objects.ServerIp.GetIps(_server.ServerId)
                ips.Add(serverIp.IpAddress)
            Next
            If ips.Count = 0 AndAlso Not String.IsNullOrEmpty(_server.PrimaryIp) Then ips.Add(_server.PrimaryIp)
        End If
        If ips.Count = 0 Then Throw New Exception(Resources.AutomationProcesses.Message_PrimaryIpNotConfigured)

        _chosenIp = Nothing
        If (keepCurrentPorts OrElse Not createInfo.AutomaticPort) AndAlso createInfo.Port > 0 Then
            _chosenIp = ips(0)
            _chosenPort = createInfo.Port
        Else
            For Each ip As String In ips
                Dim port As Integer = ports.GamePort
                Do While port <= 65535
                    Dim reserved As Boolean
                    SyncLock _reservedPorts
                        reserved = _reservedPorts.Contains($"{ip}:{port}")
                    End SyncLock
                    If Not reserved AndAlso _server.GameHostingUtilitiesService.IsPortAvailable(CInt(ports.UniquePorts), ip, port) Then
                        _chosenIp = ip
                        _chosenPort = port
                        Exit For
                    End If
                    If ports.OnlyUseDefaultPorts Then Exit Do
                    port += ports.PortIncrement
                Loop
            Next
        End If
        If _chosenIp Is Nothing Then Throw New Exception(Resources.AutomationProcesses.Message_NoServersFound)

        service.IpAddress = _chosenIp
        service.GamePort = _chosenPort
        If ports.QueryPort > 0 Then service.QueryPort = _chosenPort + ports.QueryPort - ports.GamePort
        If ports.RConPort > 0 Then service.RConPort = _chosenPort + ports.RConPort - ports.GamePort
        WriteLog(Resources.AutomationProcesses.Message_FoundIPAndPortFormat(_chosenIp, _chosenPort), progressEnd)
    End Sub

    ''' <summary>Drops the reservations no longer needed: ports of services that are saved by now.</summary>
    Private Sub GetUsedIPs()
        SyncLock _reservedPorts
            _reservedPorts.RemoveWhere(Function(entry) Not _server.GameHostingUtilitiesService.IsPortAvailable(CInt(UniquePorts.Server), entry.Split(":"c)(0), CInt(entry.Split(":"c)(1))))
        End SyncLock
    End Sub

    ''' <summary>Holds the IP and port just chosen until the service that uses them is saved.</summary>
    Private Sub AllocatePorts()
        If _chosenIp Is Nothing Then Return
        SyncLock _reservedPorts
            _reservedPorts.Add($"{_chosenIp}:{_chosenPort}")
        End SyncLock
    End Sub

    Private Sub AddNewIPs()
        AllocatePorts()
    End Sub

    ''' <summary>Gives up the IP and port the job holds.</summary>
    Private Sub DeallocatePorts()
        If _chosenIp Is Nothing Then Return
        SyncLock _reservedPorts
            _reservedPorts.Remove($"{_chosenIp}:{_chosenPort}")
        End SyncLock
    End Sub

    ''' <summary>Downloads the game's PunkBuster files into the service's PunkBuster folder.</summary>
    Private Sub ExecutePunkBusterUpdate(ByVal game As Game, ByVal service As Service)
        Dim punkbuster = game.Punkbuster
        If String.IsNullOrEmpty(punkbuster.PunkbusterDownloadUrl) Then Return
        Dim folder As String = Path.Combine(service.RootDirectory, If(punkbuster.PunkbusterRelativePath, String.Empty))
        Directory.CreateDirectory(folder)
        Dim target As String = Path.Combine(folder, Path.GetFileName(New Uri(punkbuster.PunkbusterDownloadUrl).LocalPath))
        Dim client As New SolneZa.SDK.Misc.WebClient()
        client.DownloadFile(punkbuster.PunkbusterDownloadUrl, target)
        If target.EndsWith(".zip", StringComparison.OrdinalIgnoreCase) Then
            _compressor.Decompress(target, folder)
            File.Delete(target)
        End If
    End Sub

    ''' <summary>Brings the service's fast download copy in line with its files again.</summary>
    Private Sub ResetFastDownload(ByVal service As Service, ByVal game As Game)
        If game.FastDownload.EnableFastDownload Then
            Dim fastDownloadSync As New FastDownload(service)
            fastDownloadSync.StartSync()
        End If
    End Sub

End Class
