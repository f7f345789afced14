Imports System.Net

Namespace Misc
    ''' <summary>
    ''' Facts about the machine this code runs on, and the servers of the servers table by address.
    ''' </summary>
    Public NotInheritable Class Server

        Private Shared _trustedIps As HashSet(Of String)
        Private Shared ReadOnly _trustedIpsLock As New Object

        Public Shared Function GetCurrentOperatingSystem() As Objects.OperatingSystem
            Select Case Environment.OSVersion.Platform
                Case PlatformID.Unix, PlatformID.MacOSX
                    Return Objects.OperatingSystem.Linux
                Case Else
                    Return Objects.OperatingSystem.Windows
            End Select
        End Function

        Public Shared Function Is64Bits() As Boolean
            Return Environment.Is64BitOperatingSystem
        End Function

        Public Shared Function GetProcessorCount() As Integer
            Return Environment.ProcessorCount
        End Function

        ''' <summary>
        ''' Highest NUMA node number; 0 where the machine has one node or does not tell.
        ''' </summary>
        Public Shared Function GetMaxNumaNode() As Integer
            Return 0
        End Function

        Public Shared Function GetDomain() As String
            Return Environment.UserDomainName
        End Function

        Public Shared Function GetLineBreak() As String
            Return Environment.NewLine
        End Function

        ''' <summary>
        ''' Host name to reach a server at: its primary IP, or this machine's name when none is set.
        ''' </summary>
        Public Shared Function GetIpHostname(serverId As Integer, ip As String) As String
            If String.IsNullOrEmpty(ip) Then
                Return Environment.MachineName
            End If
            Return ip
        End Function

        ''' <summary>
        ''' Id of the server whose primary IP is the given address, or 0.
        ''' </summary>
        Public Shared Function GetServerIdFromIp(ip As String) As Integer
            For Each s As Objects.Server In Objects.Server.GetServers()
                If String.Equals(s.PrimaryIp, ip, StringComparison.OrdinalIgnoreCase) Then Return s.ServerId
            Next
            Return 0
        End Function

        ''' <summary>
        ''' True for a loopback address and for the primary IP of any server of this panel.
        ''' </summary>
        Public Shared Function IsTrustedIp(ip As String) As Boolean
            Dim address As IPAddress = Nothing
            If IPAddress.TryParse(ip, address) AndAlso IPAddress.IsLoopback(address) Then Return True
            SyncLock _trustedIpsLock
                If _trustedIps Is Nothing Then
                    _trustedIps = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                    For Each s As Objects.Server In Objects.Server.GetServers()
                        If Not String.IsNullOrEmpty(s.PrimaryIp) Then _trustedIps.Add(s.PrimaryIp)
                    Next
                End If
                Return _trustedIps.Contains(ip)
            End SyncLock
        End Function

        Private Shared _clientIps As HashSet(Of String)

        ''' <summary>
        ''' True for an address listed as an IP of any server (the addresses clients' services use).
        ''' </summary>
        Public Shared Function IsClientIp(ip As String) As Boolean
            SyncLock _trustedIpsLock
                If _clientIps Is Nothing Then
                    _clientIps = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                    For Each s As Objects.Server In Objects.Server.GetServers()
                        For Each serverIp As Objects.ServerIp In Objects.ServerIp.GetIps(s.ServerId)
                            If Not String.IsNullOrEmpty(serverIp.IpAddress) Then _clientIps.Add(serverIp.IpAddress)
                        Next
                    Next
                End If
                Return _clientIps.Contains(ip)
            End SyncLock
        End Function

        ''' <summary>
        ''' Affinity mask that allows every one of the given number of processors.
        ''' </summary>
        Public Shared Function GetAffinityOfAllProcessors(processorCount As Integer) As Long
            If processorCount >= 64 Then Return -1L
            Return (1L << processorCount) - 1L
        End Function

        ''' <summary>
        ''' Forgets the known addresses, so the next check reads the servers again.
        ''' </summary>
        Public Shared Sub ClearTrustedIps()
            SyncLock _trustedIpsLock
                _trustedIps = Nothing
                _clientIps = Nothing
            End SyncLock
        End Sub

    End Class
End Namespace
