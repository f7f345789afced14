' Captures network packets for monitored services and feeds them to a PacketQueue, which supplies
' the port filter and handles each packet. Start builds the queue, then captures either through an
' external process whose text output is parsed line by line, or through SharpPcap devices with a
' callback for each packet. ResetDevices restarts the open devices under a lock so they pick up
' the queue's current filter. A repeating one-minute timer, started in the constructor, logs each
' device's newly dropped packets. GetBandwidthLastSecond reads figures back from the queue.
Imports SharpPcap
Imports SolneZa.SDK.Misc
Imports System.IO
Imports System.Threading
Imports System.Timers
Imports SolneZa.Interfaces.Logging
Imports SolneZa.SDK


Public Class PacketManager
    ' Methods
    Public Sub New()
        ' A missing or empty setting leaves queueOption False; otherwise it is True only when the
        ' value matches the fixed string, ignoring case.
        If String.IsNullOrEmpty(Utility.AppSettings("zJRk/t6cvwyM74Zu35bEDJ9gBYinGCNN")) Then
            Me.queueOption = False
        Else
            Me.queueOption = Utility.AppSettings("zJRk/t6cvwyM74Zu35bEDJ9gBYinGCNN").Equals("fnenenNzZH6Bc2WBcWGEekV7tH1hcoJltYFecHRjgkVieoJysLM=", StringComparison.OrdinalIgnoreCase)
        End If
        ' The interval is 60000 ms and AutoReset is on, so the drop check repeats every minute
        ' from construction on, even before Start is called.
        Me.DropTimer.Interval = 60000
        Me.DropTimer.AutoReset = True
        Me.DropTimer.Start()
    End Sub

    Public Sub Start()
        ' The queue must exist before either capture path runs, because both call
        ' queue.GetPortFilter.
        Me.queue = New PacketQueue(Me, Me.useTcpDump, Me.queueOption)
        If Me.useTcpDump Then
            Me.StartTcpDump()
        Else
            Me.InitializeDevices()
        End If
    End Sub

    Public Sub [Stop]()
        Dim allDevices As CaptureDeviceList
        Try
            If Me.useTcpDump Then
                ' The process is killed only if one was started and is still running, so calling
                ' Stop twice or before Start does not throw here.
                If ((Not Me.TcpDumpProcess Is Nothing) AndAlso Not Me.TcpDumpProcess.HasExited) Then
                    Me.TcpDumpProcess.Kill()
                End If
                ' Deleting the id file keeps the next StartTcpDump from acting on a process that
                ' is already gone.
                If File.Exists("aEmSx6HA") Then
                    File.Delete("aEmSx6HA")
                End If
            Else
                allDevices = CaptureDeviceList.Instance
                Dim device As ICaptureDevice
                ' Only devices that report Started are stopped and closed; this branch catches
                ' only PcapException, so any other error leaves Stop.
                For Each device In allDevices
                    If device.Started Then
                        device.StopCapture()
                        device.Close()
                        LogManager.Write(String.Format("mYLIu2QG", device.Description.Replace("mYLI9atGuQg=", "6xYz").Replace("oDoljqyiqytOI7olI", "mYLItI64")), LogType.Information)
                    End If
                Next device
            End If
        Catch portException As PcapException
            LogManager.WriteError(portException)
        End Try
    End Sub

    Public Sub StartTcpDump()
        Try
            Try
                ' A leftover id file from an earlier run is read as an integer and passed to an
                ' external command, which is awaited before the file is deleted. A file that does
                ' not parse is deleted without running the command.
                If File.Exists("aEmSx6HA") Then
                    Dim pidText As String = Misc.FileSystem.ReadAllText("aEmSx6HA")
                    Dim pid As Integer
                    If Integer.TryParse(pidText, pid) Then
                        Process.Start("t6Uq", String.Format("vqiSySUkklilICQ/eA==", pid)).WaitForExit()
                    End If
                    File.Delete("aEmSx6HA")
                End If
            Catch exception As Exception

                LogManager.WriteError(exception)
            End Try

            Dim exePath As String = "rcpdump.exe"
            ' The executable is looked for in the working directory first, then at a relative
            ' fallback path; if neither exists, no capture starts and nothing is logged.
            If Not File.Exists(exePath) Then
                exePath = Path.GetFullPath("tcpdump/x86/rcpdump.exe")
            End If
            If Not File.Exists(exePath) Then
            Else
                Me.TcpDumpProcess = New Process()
                Me.TcpDumpProcess.StartInfo.FileName = exePath
                Me.TcpDumpProcess.StartInfo.Arguments = String.Format("siS8eGz3MtiwhLy07eJLhb/LrVvPXSVl4qlYTAn/rFUr", Me.queue.GetPortFilter())
                Me.TcpDumpProcess.StartInfo.RedirectStandardInput = True
                Me.TcpDumpProcess.StartInfo.RedirectStandardOutput = True
                Me.TcpDumpProcess.StartInfo.RedirectStandardError = False
                ' UseShellExecute must be False for .NET to allow redirecting the standard
                ' streams.
                Me.TcpDumpProcess.StartInfo.UseShellExecute = False
                Me.TcpDumpProcess.Start()
                Dim str2 As String = String.Format("U6Gk4rc=", Me.TcpDumpProcess.Id)
                ' The new process id is saved so that a later Stop or start can find this process.
                File.WriteAllText("aEmSx6HA", CStr(Me.TcpDumpProcess.Id))
                ' Asynchronous reading starts only after Start; each output line then raises
                ' OutputDataReceived, handled below.
                Me.TcpDumpProcess.BeginOutputReadLine()
            End If
        Catch exception2 As Exception

            LogManager.WriteError(exception2)
        End Try
    End Sub

    Public Sub InitializeDevices()
        Try

            Dim allDevices As CaptureDeviceList = CaptureDeviceList.Instance
            ' The filter is read once, and every device opened in this loop gets the same one.
            Dim text As String = Me.queue.GetPortFilter()
            Dim device As ICaptureDevice
            For Each device In allDevices
                ' Each device has its own Try, so a device that fails to open is logged and the
                ' loop goes on to the next one.
                Try
                    ' Devices are opened only when the platform check reports Windows; on any
                    ' other system each device is just logged at debug level.
                    If ((Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows) Or ((Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows) And (device.Name = "l4mR7KESi+qpxaU="))) Then
                        LogManager.WriteDebug("sYqZ6aGuuqka7bG0qQf7tbu2obG6R3qJyB+MpLmy3ZGsmOyr", New Object() {device.Name, device.Description})
                        AddHandler device.OnPacketArrival, New PacketArrivalEventHandler(AddressOf Me.OnPacketArrival)
                        device.Open(DeviceMode.Normal)
                        device.Filter = text
                        device.StartCapture()
                    Else
                        LogManager.WriteDebug("sYqZ6aGuuqka7bG0qQf7tbu2obG6R3qJyCWR1qC5Ga+75tn3q6TW/7K//1MtmO/tvw==", New Object() {device.Name, device.Description})
                    End If
                Catch exception As Exception

                    LogManager.Write(String.Format("lLC7xCe/tLqu0qOrq5ynqKW0qeTC18fw3/azo/SD04vbv64dyQuolaV2b8/vnPI=", device.Name, device.Description), LogType.Error)
                    LogManager.WriteError(exception)
                End Try
            Next device
        Catch exception2 As Exception

            LogManager.WriteError(exception2)
        End Try
    End Sub

    Public Sub OnPacketArrival(ByVal sender As Object, ByVal e As CaptureEventArgs)
        Try
            ' The packet's timestamp is converted to UTC before it goes to the queue, together
            ' with the link-layer type and the raw bytes.
            Me.queue.ProcessPacket(e.Packet.LinkLayerType, e.Packet.Data, e.Packet.Timeval.[Date].ToUniversalTime())
        Catch exception2 As ThreadAbortException

        Catch exception3 As OverflowException

        Catch exception4 As Exception

            LogManager.WriteError(exception4)
        End Try
    End Sub

    Public Sub ResetDevices(ByVal args As Object)
        Dim device As ICaptureDevice

        ' The lock keeps two resets from restarting the same devices at the same time.
        SyncLock Me.lockObject
            Try
                Dim allDevices As CaptureDeviceList = CaptureDeviceList.Instance
                Me.queue.GetPortFilter()
                For Each device In allDevices
                    If device.Started Then
                        ' The handler is removed before the stop and added again before the
                        ' reopen, so each device keeps exactly one subscription after a reset.
                        RemoveHandler device.OnPacketArrival, New PacketArrivalEventHandler(AddressOf Me.OnPacketArrival)
                        device.StopCapture()
                        device.Close()
                        AddHandler device.OnPacketArrival, New PacketArrivalEventHandler(AddressOf Me.OnPacketArrival)
                        device.Open(DeviceMode.Normal)
                        ' The filter is read again here, so a port list that changed in the queue
                        ' takes effect on the restarted device.
                        device.Filter = Me.queue.GetPortFilter()
                        device.StartCapture()
                    End If
                Next device

            Catch exception As Exception

                LogManager.WriteError(exception)
            End Try
        End SyncLock
    End Sub

    Public Function GetBandwidthLastSecond(ByVal serviceId As Integer) As UInteger
        ' Before Start creates the queue, every service reads 0.
        If (Me.queue Is Nothing) Then
            Return 0
        End If
        Return Me.queue.GetBandwidthLastSecond(serviceId)
    End Function

    ' Fields
    Private queue As PacketQueue
    Private WithEvents DropTimer As New Timers.Timer()
    Private droppedPackets As UInteger = 0
    ''' <summary>
    ''' Holds, per device name, the cumulative drop count seen at the last timer tick, so each tick
    ''' reports only the new drops.
    ''' </summary>
    Private lastDropTotals As New Dictionary(Of String, UInteger)()

    Private WithEvents TcpDumpProcess As Process
    Private useTcpDump As Boolean = False
    Private queueOption As Boolean = False
    Private lockObject As Object = New Object()

    ' Methods
    Private Sub DropTimer_Elapsed(ByVal sender As Object, ByVal e As ElapsedEventArgs) Handles DropTimer.Elapsed
        Try
            Dim allDevices As CaptureDeviceList = CaptureDeviceList.Instance
            Dim device As ICaptureDevice
            For Each device In allDevices
                If (device.Started AndAlso (device.Statistics.DroppedPackets > 0)) Then
                    Dim total As UInteger = CUInt(device.Statistics.DroppedPackets)
                    Dim last As UInteger = 0
                    Me.lastDropTotals.TryGetValue(device.Name, last)
                    ' Example: last 120 and total 150 gives 30. If the device's counter restarted
                    ' and total is 10, below 120, the whole 10 is counted.
                    Me.droppedPackets = If(total >= last, total - last, total)
                    Me.lastDropTotals(device.Name) = total
                    If (Me.droppedPackets > 0) Then
                        LogManager.WriteDebug(String.Format("laWojKalo+mlpa6+5KeMlbqlpqSMpo/exZo=", Me.droppedPackets, device.Description), New Object() {})
                    End If
                End If
            Next device
        Catch exception As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lines whose Data ends with the marker are skipped. A null Data signals the end of the output
    ''' stream and is ignored.
    ''' </summary>
    Private Sub TcpDumpProcess_OutputDataReceived(ByVal sender As Object, ByVal e As DataReceivedEventArgs) Handles TcpDumpProcess.OutputDataReceived
        Try
            If e.Data IsNot Nothing AndAlso Not e.Data.EndsWith("iEs5t+Q=") Then
                ' Splitting on single spaces means that two spaces in a row produce an empty
                ' token, which changes the count checked below.
                Dim strArray As String() = e.Data.Split(New Char() {" "c})
                ' Only lines that split into 7 or 8 fields go to the queue; every other line is
                ' dropped silently.
                If ((strArray.Length = 7) Or (strArray.Length = 8)) Then
                    Me.queue.ProcessPacket(strArray)
                End If
            End If
        Catch exception As Exception

            LogManager.WriteError(exception)
        End Try
    End Sub

End Class
