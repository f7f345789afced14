Imports PacketDotNet

''' <summary>
''' Counts the bytes that each service's ports (ServicePorts of its configuration) send and receive,
''' second by second, from captured packets or from tcpdump's quiet lines.
''' </summary>
Public Class PacketQueue
    Private ReadOnly _lock As New Object
    Private _portServices As New Dictionary(Of Integer, Integer)
    Private _currentSecond As DateTime
    Private _current As New Dictionary(Of Integer, UInteger)
    Private _lastSecond As New Dictionary(Of Integer, UInteger)

    ''' <summary>
    ''' Packets and tcpdump lines are counted alike, so the capture mode and the queue option
    ''' change nothing here.
    ''' </summary>
    Public Sub New(manager As PacketManager, useTcpDump As Boolean, queueOption As Boolean)
    End Sub

    ''' <summary>
    ''' A capture filter for every port of every service, e.g. "port 27015 or port 27016"; it also
    ''' rebuilds the port-to-service map.
    ''' </summary>
    Public Function GetPortFilter() As String
        Dim portServices As New Dictionary(Of Integer, Integer)
        If ServiceManager.ProcessControllerManager IsNot Nothing Then
            For Each controller As ProcessController In New List(Of ProcessController)(ServiceManager.ProcessControllerManager.Controllers.Values)
                Dim ports As List(Of Integer) = CType(controller.ServiceConfig.GetObject("ServicePorts"), List(Of Integer))
                If ports Is Nothing Then Continue For
                For Each port As Integer In ports
                    If port > 0 Then portServices(port) = controller.ServiceId
                Next
            Next
        End If
        _portServices = portServices
        Return String.Join(" or ", portServices.Keys.Select(Function(p) String.Format("port {0}", p)))
    End Function

    ''' <summary>
    ''' A captured frame: its IP payload length counts for the service that owns either port.
    ''' </summary>
    Public Sub ProcessPacket(linkLayer As LinkLayers, data As Byte(), time As DateTime)
        Dim transport As TransportPacket = Packet.ParsePacket(linkLayer, data).Extract(Of TransportPacket)()
        If transport Is Nothing Then Return
        Dim length As Integer = If(transport.ParentPacket IsNot Nothing, transport.ParentPacket.TotalPacketLength, transport.TotalPacketLength)
        Count(transport.SourcePort, transport.DestinationPort, length, time)
    End Sub

    ''' <summary>
    ''' A line of "tcpdump -n -q", split on spaces: time, "IP", source.port, "&gt;", destination.port:,
    ''' protocol and the length as the last field.
    ''' </summary>
    Public Sub ProcessPacket(fields As String())
        Dim length As Integer
        If Not Integer.TryParse(fields(fields.Length - 1), length) Then Return
        Count(GetPort(fields(2)), GetPort(fields(4).TrimEnd(":"c)), length, DateTime.UtcNow)
    End Sub

    Private Shared Function GetPort(address As String) As Integer
        Dim port As Integer
        Integer.TryParse(address.Substring(address.LastIndexOf("."c) + 1), port)
        Return port
    End Function

    Private Sub Count(sourcePort As Integer, destinationPort As Integer, length As Integer, time As DateTime)
        Dim serviceId As Integer
        If Not _portServices.TryGetValue(sourcePort, serviceId) AndAlso Not _portServices.TryGetValue(destinationPort, serviceId) Then Return
        Dim second As DateTime = WholeSecond(time.ToUniversalTime())
        SyncLock _lock
            If second <> _currentSecond Then
                ' A gap of more than one second means the last full second had no traffic.
                _lastSecond = If(second = _currentSecond.AddSeconds(1), _current, New Dictionary(Of Integer, UInteger))
                _current = New Dictionary(Of Integer, UInteger)
                _currentSecond = second
            End If
            Dim bytes As UInteger = 0
            _current.TryGetValue(serviceId, bytes)
            _current(serviceId) = bytes + CUInt(length)
        End SyncLock
    End Sub

    ''' <summary>
    ''' The bytes of the service's ports in the last full second.
    ''' </summary>
    Public Function GetBandwidthLastSecond(serviceId As Integer) As UInteger
        Dim bytes As UInteger = 0
        Dim now As DateTime = WholeSecond(DateTime.UtcNow)
        SyncLock _lock
            If now = _currentSecond Then
                _lastSecond.TryGetValue(serviceId, bytes)
            ElseIf now = _currentSecond.AddSeconds(1) Then
                _current.TryGetValue(serviceId, bytes)
            End If
        End SyncLock
        Return bytes
    End Function

    Private Shared Function WholeSecond(time As DateTime) As DateTime
        Return time.AddTicks(-(time.Ticks Mod TimeSpan.TicksPerSecond))
    End Function
End Class
