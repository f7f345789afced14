Imports System.Web.Services
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Remote
Imports SolneZa.Interfaces.Database
<WebService(Namespace:="http://www.solneza.com/Monitor/Standard/OperatingSystem")>
Public Class OperatingSystem
	Inherits SDK.Remote.WebServiceBase

	Private _osHelper As IPlatformProvider

#Region "System"
	''' <summary>
	''' Gets the Operating System Version
	''' </summary>
	''' <returns>Returns the Operating System Version as string</returns>
	<WebMethod()>
	Public Function GetOperatingSystemVersion() As String
		Return Environment.OSVersion.Version.ToString()
	End Function
	''' <summary>
	''' Gets the current percentage of usage for all processors.
	''' </summary>
	''' <returns>Returns an array of percentages where each element represents a processor. The last element of the array is the utilization of all processors.</returns>
	<WebMethod(CacheDuration:=0)>
	Public Function GetUsageOfAllProcessors() As Integer()
		' If this is a virtual server, use the affinity to filter processors. 
		If (VirtualServerId > 0) Then
			Dim affinity As Long = SolneZa.SDK.Objects.Server.GetServerFromCache(VirtualServerId).Affinity
			If (affinity > 0) Then

				' Create a list of all processors included in the affinity.
				Dim cpuList As New List(Of Integer)
				Dim cpuCount As Integer = 0
				Dim cpuID As Integer = 0
				Dim affinityMask As Long = 1
				While affinityMask <= affinity
					' A processor is included in affinity if the corresponding bit is set.
					If (Flags.ContainsFlag(affinity, affinityMask)) Then
						cpuCount += 1
						cpuList.Add(cpuID)
					End If
					affinityMask *= 2
					cpuID += 1
				End While

				' If cpuCount is equal to 1, then the average percentage will be the same as the utilization of that processor
				' and we don't have to do anything else other than return that processor's utilization.
				If (cpuCount = 1) Then
					Return {CInt(SDK.Remote.ServiceManager.GetInstance().GetVirtualServerCpuUsage(VirtualServerId))}
				End If

				' The array of processor percentages will be the size of the cpu list plus one. This because the average percentage using all processors must be included as the last element.
				Dim cpuUsage(cpuCount) As Integer
				Dim allCpus() As Integer = GetOsHelper().GetAllCpuUsage()
				cpuID = 0

				' Add the processor percentage to our array.
				For Each processor As Integer In cpuList
					cpuUsage(cpuID) = allCpus(processor)
					cpuID += 1
				Next

				' Get the average percentage, put it in the last element of the array, and return the array.
				Dim sum As Integer = 0
				For Each cpu As Integer In cpuUsage
					sum += cpu
				Next
				cpuUsage(cpuUsage.Length - 1) = CInt(CDbl(sum) / cpuCount)
				Return cpuUsage
			End If
		End If

		' If we are not using affinity or this isn't a virtual server, return the proceesor percentages for the entire system (all processors).
		Return GetOsHelper().GetAllCpuUsage()
	End Function
	''' <summary>
	''' Gets the number of processors in the system.
	''' </summary>
	''' <returns>The number of processors in the system.</returns>
	<WebMethod(CacheDuration:=0)>
	Public Function GetNumberOfProcessors() As Integer
		' If this is a virtual server, use the affinity to filter processors.
		If (VirtualServerId > 0) Then
			Dim affinity As Long = SolneZa.SDK.Objects.Server.GetServerFromCache(VirtualServerId).Affinity
			If (affinity > 0) Then

				' Get the number of processors included in the affinity.
				Dim cpuCount As Integer = 0
				Dim affinityMask As Long = 1
				While affinityMask <= affinity
					' A processor is included in the affinity if the corresponding bit is set.
					If (Flags.ContainsFlag(affinity, affinityMask)) Then
						cpuCount += 1
					End If
					affinityMask *= 2
				End While

				Return cpuCount
			End If
		End If

		' If we are not using affinity or this isn't a virtual server, return the entire number of processors.
		Return GetOsHelper().GetNumberOfProcessors()
	End Function
	''' <summary>
	''' Gets the total amount of system memory.
	''' </summary>
	''' <returns>The total amount of system memory in bytes.</returns>
	<WebMethod(CacheDuration:=0)>
	Public Function GetTotalSystemMemory() As Long
		' If this is a virtual server and there is a limit in place, return it.
		If (VirtualServerId > 0) Then
			Dim currServer As SolneZa.SDK.Objects.Server = SolneZa.SDK.Objects.Server.GetServerFromCache(VirtualServerId)
			If (currServer.Memory > 0) Then
				Return currServer.Memory
			End If
		End If

		Return GetOsHelper().GetTotalSystemMemory()
	End Function
	''' <summary>
	''' Gets the amount of free system memory.
	''' </summary>
	''' <returns>The amount of free system memory in bytes.</returns>
	<WebMethod(CacheDuration:=0)>
	Public Function GetFreeSystemMemory() As Long
		If (VirtualServerId > 0) Then
			' If this is a virtual server, we can determine the amount of free memory by subtracting the amount of memory (if any) limit.
			Dim currServer As SolneZa.SDK.Objects.Server = SolneZa.SDK.Objects.Server.GetServerFromCache(VirtualServerId)
			If (Utility.IsServiceManagerRunning()) Then
				If (currServer.Memory > 0) Then
					Return currServer.Memory - SDK.Remote.ServiceManager.GetInstance().GetVirtualServerMemoryUsage(VirtualServerId)
				Else
					Return GetTotalSystemMemory() - SDK.Remote.ServiceManager.GetInstance().GetVirtualServerMemoryUsage(VirtualServerId)
				End If
			Else
				Return currServer.Memory
			End If
		Else
			Return GetOsHelper().GetFreeSystemMemory()
		End If
	End Function
	''' <summary>
	''' Gets the CPU usage for a process.
	''' </summary>
	''' <param name="pid">The process ID.</param>
	''' <param name="recursive"><b>True</b> to include child processes; otherwise <b>false</b>.</param>
	''' <returns>The percentage of CPU usage if <paramref name="pid" /> is found; otherwise -1.</returns>
	<WebMethod(CacheDuration:=1)>
	Public Function GetProcessCpuUsage(pid As Integer, recursive As Boolean) As Double
		Return GetOsHelper().GetProcessCpu(pid, recursive)
	End Function
	''' <summary>
	''' Gets the memory usage for a process.
	''' </summary>
	''' <param name="pid">The process ID.</param>
	''' <param name="recursive"><b>True</b> to include child processes; otherwise <b>false</b>.</param>
	''' <returns>The amount of memory used in bytes if <paramref name="pid" /> is found; otherwise -1.</returns>
	<WebMethod(CacheDuration:=1)>
	Public Function GetProcessMemoryUsage(pid As Integer, recursive As Boolean) As Double
		Return GetOsHelper().GetProcessMemory(pid, recursive)
	End Function
#End Region

#Region "Security"

	<WebMethod(CacheDuration:=60)>
	Public Function IsRunningAsAdmin() As Boolean
		Select Case SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem()
			Case SolneZa.SDK.Objects.OperatingSystem.Windows
				If (System.Security.Principal.WindowsIdentity.GetCurrent().IsSystem) Then
					Return True
				Else
					Return New System.Security.Principal.WindowsPrincipal(System.Security.Principal.WindowsIdentity.GetCurrent()).IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)
				End If
			Case SolneZa.SDK.Objects.OperatingSystem.Linux
				Return SolneZa.SDK.Misc.Linux.IsRoot()
			Case Else
				Throw New NotImplementedException("The operating system is not supported.")
		End Select
	End Function

#End Region

#Region "Network"
	<WebMethod(MessageName:="IsPortAvailableCheckModules")>
	Public Function IsPortAvailable(ipAddress As String, port As Integer, checkModules As Boolean) As Boolean
		Dim dbCreatedForThread As Boolean = False
		Dim dbProvider As IDatabaseProvider = Nothing

		Try
			dbCreatedForThread = DatabaseManager.CreateDatabaseManagerForThread()

			If (ipAddress Is Nothing) Then
				Throw New ArgumentNullException(NameOf(ipAddress))
			End If

			If (port <= 0) Then
				Return True
			End If

			Dim endPoint As System.Net.IPEndPoint = GetAvailablePort(ipAddress, port)

			If (endPoint Is Nothing) Then
				Return False
			End If

			If Not endPoint.Port.Equals(port) Then
				Return False
			End If

			If checkModules Then
				dbProvider = DatabaseManager.CreateDatabaseManager(False)

				Dim pServer As SolneZa.SDK.Objects.Server

				If (VirtualServerId > 0) Then
					pServer = SolneZa.SDK.Objects.Server.GetServerFromCache(VirtualServerId)
				Else
					pServer = SolneZa.SDK.Objects.Server.GetServerFromCache(MonitorConfiguration.ThisServerId)
				End If

				For Each response As CommandResponse In DirectCast(pServer.ExecuteModuleCommand("IsPortAvailable", dbProvider, ipAddress, port), List(Of CommandResponse))
					If (response.ReturnStatus = ReturnStatus.SafeError) Then
						Return False
					End If
				Next

				dbProvider.Disconnect()
				Return True
			End If
			Return True
		Catch ex As RemoteException
			Throw
		Catch ex As Exception
			LogManager.WriteError(ex, ipAddress, port, checkModules)
			Throw New RemoteException(ex)
		Finally
			If (Not dbProvider Is Nothing) Then
				dbProvider.Disconnect()
			End If
			If (dbCreatedForThread) Then
				DatabaseManager.DisconnectThreadConnection()
			End If
		End Try
	End Function

	<WebMethod()>
	Public Function IsPortAvailable(ipAddress As String, port As Integer) As Boolean
		Return IsPortAvailable(ipAddress, port, True)
	End Function

	Private Function GetAvailablePort(ipAddress As String, portStart As Integer) As System.Net.IPEndPoint
		For p As Integer = portStart To 65535
			Try
				Dim fam As System.Net.Sockets.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork
				If (Network.IsValidIpV6(ipAddress)) Then
					fam = System.Net.Sockets.AddressFamily.InterNetworkV6
				End If

				Dim endPoint As New System.Net.IPEndPoint(System.Net.IPAddress.Parse(ipAddress), p)
				Using probeSocket As New System.Net.Sockets.Socket(fam, System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp)
					probeSocket.Bind(endPoint)
					probeSocket.Close()
				End Using

				Using probeSocket As New System.Net.Sockets.Socket(fam, System.Net.Sockets.SocketType.Dgram, System.Net.Sockets.ProtocolType.Udp)
					probeSocket.Bind(endPoint)
					probeSocket.Close()
				End Using

				Return endPoint
			Catch ex As System.Net.Sockets.SocketException
				If (ex.SocketErrorCode = System.Net.Sockets.SocketError.AddressNotAvailable) Then
					Dim rex = New RemoteException(Resources.OperatingSystem.InvalidIpErrorFormat(ipAddress), ex)
					LogManager.WriteError(rex, ipAddress, portStart)
					Throw rex
				End If
			Catch ex As Exception
				LogManager.WriteError(ex, ipAddress, portStart)
				Throw New RemoteException(ex)
			End Try
		Next

		Return Nothing
	End Function

#End Region

#Region "Users"
	<WebMethod()>
	Public Function UserExists(user As String) As Boolean
		Return GetOsHelper().UserExists(user)
	End Function

	<WebMethod()>
	Public Sub CreateUser(user As String, password As String, description As String)
		GetOsHelper().CreateUser(user, password, description)
	End Sub

	<WebMethod()>
	Public Sub DeleteUser(user As String)
		GetOsHelper().DeleteUser(user)
	End Sub
#End Region

#Region "Network Multi"
	<WebMethod()>
	Public Function ArePortsAvailable(ipAddress As String, ports As List(Of Integer), checkModules As Boolean) As Boolean

		Dim dbCreatedForThread As Boolean = False
		Dim dbProvider As IDatabaseProvider = Nothing

		Try
			dbCreatedForThread = DatabaseManager.CreateDatabaseManagerForThread()

			If (ipAddress Is Nothing) Then
				Throw New ArgumentNullException(NameOf(ipAddress))
			End If

			ports = New List(Of Integer)(ports.Where(Function(x) x > 0))

			If (ports.Sum = 0) Then
				Return True
			End If

			For i As Integer = 0 To ports.Count - 1
				Dim endPoint As System.Net.IPEndPoint = GetAvailablePort(ipAddress, ports(i))

				If (endPoint Is Nothing) Then
					Return False
				End If

				If Not endPoint.Port.Equals(ports(i)) Then
					Return False
				End If
			Next

			If checkModules Then
				dbProvider = DatabaseManager.CreateDatabaseManager(False)

				Dim pServer As SolneZa.SDK.Objects.Server

				If (VirtualServerId > 0) Then
					pServer = SolneZa.SDK.Objects.Server.GetServerFromCache(VirtualServerId)
				Else
					pServer = SolneZa.SDK.Objects.Server.GetServerFromCache(MonitorConfiguration.ThisServerId)
				End If

				For Each response As CommandResponse In DirectCast(pServer.ExecuteModuleCommand("IsPortAvailable", dbProvider, ipAddress, ports), List(Of CommandResponse))
					If (response.ReturnStatus = ReturnStatus.SafeError) Then
						Return False
					End If
				Next

				dbProvider.Disconnect()
				Return True
			End If
			Return True
		Catch ex As RemoteException
			Throw
		Catch ex As Exception
			LogManager.WriteError(ex, ipAddress, checkModules)
			Throw New RemoteException(ex)
		Finally
			If (dbProvider IsNot Nothing) Then
				dbProvider.Disconnect()
			End If
			If (dbCreatedForThread) Then
				DatabaseManager.DisconnectThreadConnection()
			End If
		End Try
	End Function

#End Region

	Private Function GetOsHelper() As IPlatformProvider
		If (_osHelper Is Nothing) Then
			If (SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Windows) Then
				_osHelper = New WindowsPlatform()
			Else
				_osHelper = New LinuxPlatform()
			End If
		End If
		Return _osHelper
	End Function

	Private NotInheritable Class LinuxPlatform
		Implements IPlatformProvider

		Private Shared _unameResult As String = Nothing

		Public Sub New()

		End Sub

		Public Function GetNumberOfProcessors() As Integer Implements IPlatformProvider.GetNumberOfProcessors
			Return SolneZa.SDK.Misc.Server.GetProcessorCount()
		End Function

		Public Function GetAllCpuUsage() As Integer() Implements IPlatformProvider.GetAllCpuUsage
			Dim cpuUsage() As Integer = Nothing

			' Get the number of processors.
			Dim cpuCount As Integer = GetNumberOfProcessors()

			' Creating an array of usage. The last element of the array is the overall average usage of all processors.
			ReDim cpuUsage(cpuCount)

			Try
				If (_unameResult Is Nothing) Then
					If Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("uname")) Then
						_unameResult = Environment.GetEnvironmentVariable("uname")
					Else
						_unameResult = "Linux"
					End If
				End If

				Select Case _unameResult.ToLower()
					Case "unknown"
					Case "darwin"
						Dim cpuPerfCounters() As PerformanceCounter = Nothing
						ReDim cpuPerfCounters(cpuCount)
						For i As Integer = 0 To cpuCount - 1
							Dim cpuPerfCounter As New PerformanceCounter("Processor", "% Processor Time", CStr(i))
							cpuPerfCounter.NextValue()
							cpuPerfCounters(i) = cpuPerfCounter
							cpuPerfCounter = Nothing
						Next

						' Get the total average percentage of all processors.
						Dim avgCpuPerfCounter As New PerformanceCounter("Processor", "% Processor Time", "_Total")
						avgCpuPerfCounter.NextValue()
						cpuPerfCounters(cpuCount) = avgCpuPerfCounter
						avgCpuPerfCounter = Nothing

						' A second must elapse before we can get the next value with the counter.
						Threading.Thread.Sleep(1000)

						' Add the percentage of each processor to the array.
						For i As Integer = 0 To cpuCount - 1
							cpuUsage(i) = CInt(cpuPerfCounters(i).NextValue())
							cpuPerfCounters(i).Dispose()
							cpuPerfCounters(i) = Nothing
						Next

						' Add the average percentage to the array.
						cpuUsage(cpuCount) = CInt(cpuPerfCounters(cpuCount).NextValue())
						cpuPerfCounters(cpuCount).Dispose()
						cpuPerfCounters(cpuCount) = Nothing

						cpuPerfCounters = Nothing

						' Perf counters may sometimes give us negative numbers, so we'll ignore those.
						For i As Integer = 0 To cpuUsage.Length - 1
							If (cpuUsage(i) < 0) Then
								cpuUsage(i) = 0
							End If
						Next
					Case "linux"
						Using ps As New Process()
							ps.StartInfo.FileName = "mpstat"
							ps.StartInfo.Arguments = "-P ALL 1 1"
							ps.StartInfo.RedirectStandardOutput = True
							ps.StartInfo.RedirectStandardError = True
							ps.StartInfo.RedirectStandardInput = True
							ps.StartInfo.UseShellExecute = False
							ps.Start()

							Dim fromPS As String = ps.StandardOutput.ReadToEnd()

							ps.WaitForExit()
							ps.Dispose()

							Dim processes As String = fromPS.Replace("\r\n", String.Empty)

							' take the processes list, split around each newline into an array
							Dim idleColumn As Integer = 9
							For Each line As String In processes.Split(vbLf.ToCharArray())
								If (line.StartsWith("Average:", StringComparison.InvariantCultureIgnoreCase)) Then
									line = line.Replace("  ", " ").Replace("  ", " ").Replace("  ", " ").Replace("  ", " ").Replace("  ", " ")

									' Split it into columns
									Dim columns() As String = line.Split(" ".ToCharArray())

									' If True we've got a 64-bit glibc (Fedora 13, Ubuntu Server).
									If (columns.Length > 10) Then
										Select Case columns(1)
											Case "CPU"
												' Get the column for %idle
												For x As Integer = 0 To columns.Length - 1
													' Get the index of the idle column
													If (columns(x).Equals("%idle", StringComparison.InvariantCultureIgnoreCase)) Then
														idleColumn = x
														Exit For
													End If
												Next
											Case "all"
												' Store the current CPU%
												cpuUsage(cpuCount) = CInt(100 - (Math.Round(CDbl(columns(idleColumn)), 0)))
											Case Else
												' Store the current CPU%
												If (CInt(columns(1)) < cpuUsage.Length - 1) Then
													cpuUsage(CInt(columns(1))) = CInt(100 - (Math.Round(CDbl(columns(idleColumn)), 0)))
												End If
										End Select
									End If

								End If
							Next

						End Using
					Case "freebsd"
						Using objpsi As New Process()
							objpsi.StartInfo.FileName = "sar"
							objpsi.StartInfo.Arguments = "-P ALL 1 1"
							objpsi.StartInfo.UseShellExecute = False
							objpsi.StartInfo.RedirectStandardOutput = True
							objpsi.StartInfo.RedirectStandardError = True
							objpsi.StartInfo.RedirectStandardInput = True
							objpsi.Start()

							Dim psioutput As String = objpsi.StandardOutput.ReadToEnd()

							objpsi.WaitForExit()
							objpsi.Dispose()

							' Determine total usage
							Dim totalPercent As Double = 0.0
							For Each line As String In psioutput.Split(vbLf.ToCharArray())
								line = line.Trim()
								If (IsNumeric(line)) Then
									totalPercent += CDbl(line)
								End If
							Next
							' Populate the array
							For x As Integer = 0 To cpuUsage.Length - 1
								cpuUsage(x) = CInt(Math.Round(totalPercent, 0))
								If (cpuUsage(x) > 100) Then
									cpuUsage(x) = 100
								End If
							Next
						End Using
					Case "sunos"
						Throw New NotImplementedException(String.Format("The operating system {0} is not supported.", _unameResult))
					Case Else
						Throw New NotImplementedException(String.Format("The operating system {0} is not supported.", _unameResult))
				End Select
			Catch ex As Exception
				LogManager.WriteError(ex)
				For i As Integer = 0 To cpuUsage.Length - 1
					cpuUsage(i) = -1
				Next
			End Try

			Return cpuUsage
		End Function

		Public Function GetTotalSystemMemory() As Long Implements IPlatformProvider.GetTotalSystemMemory
			Try
				Using fs As New IO.FileStream("/proc/meminfo", System.IO.FileMode.Open, System.IO.FileAccess.Read, IO.FileShare.ReadWrite)
					Using sr As New IO.StreamReader(fs, System.Text.Encoding.Default)
						Dim meminfoData As String = sr.ReadToEnd()
						fs.Close()
						sr.Close()
						fs.Dispose()
						sr.Dispose()
						'Parse the string for the MemTotal key.
						Dim availIndex As Integer = System.Text.RegularExpressions.Regex.Match(meminfoData, "^MemTotal:", System.Text.RegularExpressions.RegexOptions.Multiline).Index

						Dim availRaw As String = meminfoData.Substring(availIndex + 9)
						availRaw = availRaw.Substring(0, availRaw.IndexOf(ControlChars.Lf)).Trim()

						Dim freeMemory As Long = CLng(availRaw.Split(" "c)(0)) * 1024

						Return freeMemory
					End Using
				End Using
			Catch ex As Exception
				LogManager.WriteError(ex)
			End Try
			Return 0
		End Function

		Public Function GetFreeSystemMemory() As Long Implements IPlatformProvider.GetFreeSystemMemory
			Try
				Dim useBuffCache As Boolean = True
				Dim bufCacheEnvStr As String = Environment.GetEnvironmentVariable("TCA_MONITOR_USEBUFFCACHE")

				If (Not String.IsNullOrEmpty(bufCacheEnvStr)) Then
					useBuffCache = bufCacheEnvStr.Equals("true", StringComparison.InvariantCultureIgnoreCase)
				End If

				Using fs As New IO.FileStream("/proc/meminfo", System.IO.FileMode.Open, System.IO.FileAccess.Read, IO.FileShare.ReadWrite)
					Using sr As New IO.StreamReader(fs, System.Text.Encoding.Default)
						Dim meminfoData As String = sr.ReadToEnd()
						fs.Close()
						sr.Close()
						fs.Dispose()
						sr.Dispose()
						'Parse the string for the MemFree, Buffers and Cached keys.
						Dim availTtl As String
						Dim availBuf As String
						Dim availCache As String
						Dim availIndexMemFree As Integer = System.Text.RegularExpressions.Regex.Match(meminfoData, "^MemFree:", System.Text.RegularExpressions.RegexOptions.Multiline).Index
						Dim availIndexBuff As Integer = System.Text.RegularExpressions.Regex.Match(meminfoData, "^Buffers:", System.Text.RegularExpressions.RegexOptions.Multiline).Index
						Dim availIndexCache As Integer = System.Text.RegularExpressions.Regex.Match(meminfoData, "^Cached:", System.Text.RegularExpressions.RegexOptions.Multiline).Index
						Dim freeMemory As Long = 0
						Dim buffMemory As Long = 0
						Dim cacheMemory As Long = 0

						If (availIndexMemFree > 0) Then
							availTtl = meminfoData.Substring(availIndexMemFree + 9)
							availTtl = availTtl.Substring(0, availTtl.IndexOf(ControlChars.Lf)).Trim()
							freeMemory = CLng(availTtl.Split(" "c)(0)) * 1024
						End If

						If (useBuffCache) Then
							If (availIndexBuff > 0) Then
								availBuf = meminfoData.Substring(availIndexBuff + 9)
								availBuf = availBuf.Substring(0, availBuf.IndexOf(ControlChars.Lf)).Trim()
								buffMemory = CLng(availBuf.Split(" "c)(0)) * 1024
							End If

							If (availIndexCache > 0) Then
								availCache = meminfoData.Substring(availIndexCache + 9)
								availCache = availCache.Substring(0, availCache.IndexOf(ControlChars.Lf)).Trim()
								cacheMemory = CLng(availCache.Split(" "c)(0)) * 1024
							End If
						End If

						Dim totalMemory As Long = freeMemory + buffMemory + cacheMemory

						Return totalMemory
					End Using
				End Using
			Catch ex As Exception
				LogManager.WriteError(ex)
			End Try
			Return 0
		End Function

		Public Function GetProcessCpu(pid As Integer, recursive As Boolean) As Double Implements IPlatformProvider.GetProcessCpu
			Dim retVal As Double = 0.0

			Dim pidWithChildren As List(Of Integer)
			Dim allProcesses() As Process = Nothing

			Try
				If (recursive) Then
					pidWithChildren = New List(Of Integer)(Linux.GetProcessTree(pid))
				Else
					pidWithChildren = New List(Of Integer)
					pidWithChildren.Add(pid)
				End If

				allProcesses = Process.GetProcesses()
				Dim initialCalcs As New List(Of CpuSample)
				For i As Integer = 0 To pidWithChildren.Count - 1
					Dim calcItemInner As New CpuSample
					calcItemInner.ProcessId = pidWithChildren(i)
					calcItemInner.SampleStart = DateTime.Now
					calcItemInner.CpuTimeStart = Linux.GetTotalProcessorTimeMilliSeconds(calcItemInner.ProcessId)
					calcItemInner.TicksStart = Linux.GetCurrentTicks()
					initialCalcs.Add(calcItemInner)
				Next

				Threading.Thread.Sleep(5000)

				For i As Integer = 0 To pidWithChildren.Count - 1
					Dim calcItem As CpuSample = initialCalcs(i)

					calcItem.SampleEnd = DateTime.Now
					calcItem.CpuTimeEnd = Linux.GetTotalProcessorTimeMilliSeconds(calcItem.ProcessId)
					calcItem.TicksEnd = Linux.GetCurrentTicks()

					Dim processPerc As Double = calcItem.CpuTimeEnd - calcItem.CpuTimeStart
					Dim unixDiff As Long = calcItem.TicksEnd - calcItem.TicksStart

					calcItem.CpuPercent = (processPerc / unixDiff) * 100.0

					retVal += calcItem.CpuPercent
				Next

				' Return the total
				Return retVal
			Catch ex As Exception
				LogManager.WriteError(ex)
				Return -1
			Finally
				If (Not allProcesses Is Nothing) Then
					For i As Integer = 0 To allProcesses.Length - 1
						allProcesses(i).Dispose()
					Next
				End If
			End Try
		End Function

		Public Function GetProcessMemory(pid As Integer, recursive As Boolean) As Long Implements IPlatformProvider.GetProcessMemory
			Return CLng(Math.Round(GetCommandOutputOfProcessTree(If(recursive, New List(Of Integer)(Linux.GetProcessTree(pid)), New List(Of Integer)({pid})), "rss"), 0))
		End Function

		Private Function GetCommandOutputOfProcessTree(pidWithChildren As List(Of Integer), [type] As String) As Double
			Dim pidList As String = String.Empty
			For Each pid In pidWithChildren
				If (String.IsNullOrEmpty(pidList)) Then
					pidList = CStr(pid)
				Else
					pidList = String.Format("{0},{1}", pidList, pid)
				End If
			Next
			Dim cpu As Double = 0.0
			Dim mem As Long = 0

			' This culture should help normalize the double parsing from the output of the command.
			Dim invcult As Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
			Try
				System.Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture

				If (Not System.IO.File.Exists("/bin/ps")) Then
					Return 0.0
				End If

				Dim procCount As Integer = SolneZa.SDK.Misc.Server.GetProcessorCount()
				If (procCount = 0) Then
					procCount = 1
				End If

				Using process As New Process()
					process.StartInfo.FileName = "/bin/ps"
					process.StartInfo.Arguments = String.Format("h -o pcpu,rss -p {0}", pidList)
					process.StartInfo.UseShellExecute = False
					process.StartInfo.RedirectStandardOutput = True
					process.Start()
					process.WaitForExit()

					Dim output() As String = process.StandardOutput.ReadToEnd().Split(ControlChars.Lf)

					For i As Integer = 0 To output.Length - 1
						Dim line As String = output(i)
						line = line.Trim().Replace("  ", " ").Replace("  ", " ")
						If (line.StartsWith("idx") = False) Then
							Dim items() As String = line.Split(" "c)
							If (items.Length = 2) Then
								items(0) = items(0).Trim()
								If (IsNumeric(items(0))) Then
									cpu += Double.Parse(items(0)) / procCount
								End If
								If (IsNumeric(items(1))) Then
									mem += Long.Parse(items(1)) * 1024
								End If
							End If
						End If
					Next
				End Using
			Catch ex As Exception
				LogManager.WriteError(ex)
				Return -1
			Finally
				System.Threading.Thread.CurrentThread.CurrentCulture = invcult
			End Try

			If ([type] = "rss") Then
				Return mem
			Else
				Return cpu
			End If
		End Function

		Public Sub CreateUser(user As String, password As String, description As String) Implements IPlatformProvider.CreateUser
			Try
				Linux.CreateAccount(user, password)
				Dim uHome As String = Linux.GetUserHome(user)
				If Not IO.Directory.Exists(uHome) Then
					IO.Directory.CreateDirectory(uHome)
				End If
				Linux.SetDirectoryOwner(uHome, user, True)
			Catch ex As Exception
				LogManager.WriteError(ex)
				Throw New RemoteException(ex)
			End Try
		End Sub

		Public Function UserExists(user As String) As Boolean Implements IPlatformProvider.UserExists
			Try
				Return Linux.AccountExists(user)
			Catch ex As Exception
				LogManager.WriteError(ex)
				Throw New RemoteException(ex)
			End Try
		End Function

		Public Sub DeleteUser(user As String) Implements IPlatformProvider.DeleteUser
			Try
				Linux.DeleteAccount(user, "Guests")
			Catch ex As Exception
				LogManager.WriteError(ex)
				Throw New RemoteException(ex)
			End Try
		End Sub

		Private NotInheritable Class CpuSample
			Public ProcessId As Integer
			Public SampleStart As DateTime
			Public SampleEnd As DateTime
			Public CpuTimeStart As Double
			Public CpuTimeEnd As Double
			Public TicksStart As Long
			Public TicksEnd As Long
			Public CpuPercent As Double
		End Class

	End Class

	Private NotInheritable Class WindowsPlatform
		Implements IPlatformProvider

		Public Function GetNumberOfProcessors() As Integer Implements IPlatformProvider.GetNumberOfProcessors
			Return SolneZa.SDK.Misc.Server.GetProcessorCount()
		End Function

		Public Function GetAllCpuUsage() As Integer() Implements IPlatformProvider.GetAllCpuUsage
			Dim invCult As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
			Try
				Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
				Dim cpuCount As Integer = GetNumberOfProcessors()
				Dim numaNodes As Integer = SolneZa.SDK.Misc.Server.GetMaxNumaNode() + 1

				LogManager.Write(String.Format("GetAllCpuUsage: Found {0} processors, and {1} numa nodes.", cpuCount, numaNodes), SolneZa.Interfaces.Logging.LogType.Debug)

				Dim cpuUsage() As Integer = Nothing

				' Creating an array of usage. The last element of the array is the overall average usage of all processors.
				ReDim cpuUsage(cpuCount)
				Try
					Dim cpuPerfCounters() As PerformanceCounter = Nothing
					ReDim cpuPerfCounters(cpuCount)

					If (numaNodes = 1) Then
						For i As Integer = 0 To cpuCount - 1
							Dim cpuPerfCounter As New PerformanceCounter("Processor", "% Processor Time", CStr(i))
							cpuPerfCounter.NextValue()
							cpuPerfCounters(i) = cpuPerfCounter
						Next

						' Get the total average percentage of all processors.
						Dim avgCpuPerfCounter As New PerformanceCounter("Processor", "% Processor Time", "_Total")
						avgCpuPerfCounter.NextValue()
						cpuPerfCounters(cpuCount) = avgCpuPerfCounter
					Else
						' Get usage per CPU for each NUMA NODE (workaround for systems with > 64 CPUs).
						Dim cpusPerNode As Integer = CInt(cpuCount / numaNodes)
						Dim counterIndex As Integer = 0
						For currNode As Integer = 0 To numaNodes - 1
							For currCpu As Integer = 0 To cpusPerNode - 1
								Dim cpuPerfCounter As New PerformanceCounter("Processor Information", "% Processor Time", $"{currNode},{currCpu}")
								cpuPerfCounter.NextValue()
								cpuPerfCounters(counterIndex) = cpuPerfCounter
								counterIndex += 1
							Next
						Next

						Dim avgCpuPerfCounter As New PerformanceCounter("Processor Information", "% Processor Time", "_Total")
						avgCpuPerfCounter.NextValue()
						cpuPerfCounters(counterIndex) = avgCpuPerfCounter
					End If

					' A second must elapse before we can get the next value with the counter.
					Threading.Thread.Sleep(1000)

					' Add the percentage of each processor to the array.
					For i As Integer = 0 To cpuCount - 1
						Dim usage = CInt(cpuPerfCounters(i).NextValue())
						If usage < 0 Then
							usage = 0
						End If

						cpuUsage(i) = usage
						cpuPerfCounters(i).Dispose()
						cpuPerfCounters(i) = Nothing
					Next

					' Add the average percentage to the array.
					cpuUsage(cpuCount) = CInt(cpuPerfCounters(cpuCount).NextValue())
					cpuPerfCounters(cpuCount).Dispose()
					cpuPerfCounters(cpuCount) = Nothing

					cpuPerfCounters = Nothing
				Catch ex As Exception
					LogManager.WriteError(ex)
				End Try

				' Perf counters may sometimes give us an usage < 0, so we'll ignore those.
				For i As Integer = 0 To cpuUsage.Length - 1
					If (cpuUsage(i) < 0) Then
						cpuUsage(i) = 0
					End If
				Next

				Return cpuUsage
			Finally
				Threading.Thread.CurrentThread.CurrentCulture = invCult
			End Try
		End Function

		Public Function GetTotalSystemMemory() As Long Implements IPlatformProvider.GetTotalSystemMemory
			Return CLng(My.Computer.Info.TotalPhysicalMemory)
		End Function

		Public Function GetFreeSystemMemory() As Long Implements IPlatformProvider.GetFreeSystemMemory
			Return CLng(My.Computer.Info.AvailablePhysicalMemory)
		End Function

		Public Function GetProcessCpu(pid As Integer, recursive As Boolean) As Double Implements IPlatformProvider.GetProcessCpu
			Dim retVal As Double = 0.0
			Try
				Using p As Process = Process.GetProcessById(pid)
					Dim starttime As DateTime = DateTime.Now
					Dim startcpu As Double = p.TotalProcessorTime.TotalMilliseconds
					Threading.Thread.Sleep(5000)
					p.Refresh()
					Dim endtime As DateTime = DateTime.Now
					Dim processPercAmount As Double = p.TotalProcessorTime.TotalMilliseconds - startcpu
					Dim timeDelta As Double = endtime.Subtract(starttime).TotalMilliseconds
					retVal = ((processPercAmount / timeDelta) * 100.0) / GetNumberOfProcessors()
				End Using

				If recursive Then
					Dim searcher As New Management.ManagementObjectSearcher(String.Format("Select ProcessID from Win32_Process Where ParentProcessID={0}", pid))
					Dim collection As Management.ManagementObjectCollection = searcher.Get()
					Dim moo As Management.ManagementObject
					For Each moo In collection
						Dim childPid As Integer = Int32.Parse(moo("ProcessID").ToString().Trim())
						Try
							' If the process happened after the parent, then there is a good chance that there is no ParentProcessID. (Pid are recycled)
							' If both times are the same, maybe it is a system dependancy, thou it may be an evil child. 
							Using child As Process = Process.GetProcessById(childPid), parent As Process = Process.GetProcessById(pid)
								If (child.StartTime >= parent.StartTime) Then
									retVal += Math.Max(0.0, GetProcessCpu(childPid, True))
								End If
							End Using
						Catch
						End Try
						moo.Dispose()
					Next
					collection.Dispose()
					searcher.Dispose()
				End If
			Catch
				Return -1
			End Try
			Return retVal
		End Function

		Public Function GetProcessMemory(pid As Integer, recursive As Boolean) As Long Implements IPlatformProvider.GetProcessMemory
			Dim retVal As Long = 0
			Try
				Using p As Process = Process.GetProcessById(pid)
					retVal = p.WorkingSet64
				End Using
				If recursive Then
					Dim searcher As New Management.ManagementObjectSearcher(String.Format("Select ProcessID from Win32_Process Where ParentProcessID={0}", pid))
					Dim collection As Management.ManagementObjectCollection = searcher.Get()
					Dim moo As Management.ManagementObject
					For Each moo In collection
						Dim childPid As Integer = Int32.Parse(moo("ProcessID").ToString().Trim())
						Try
							' If the process happened after the parent, then there is a good chance that there is no ParentProcessID. (Pid are recycled)
							' If both times are the same, maybe it is a system dependancy, thou it may be an evil child. 
							Using child As Process = Process.GetProcessById(childPid), parent As Process = Process.GetProcessById(pid)
								If (child.StartTime >= parent.StartTime) Then
									retVal += Math.Max(0L, GetProcessMemory(childPid, True))
								End If
							End Using
						Catch
						End Try
						moo.Dispose()
					Next
					collection.Dispose()
					searcher.Dispose()
				End If
			Catch
				Return -1
			End Try
			Return retVal
		End Function

		Public Sub CreateUser(user As String, password As String, description As String) Implements IPlatformProvider.CreateUser
			Try
				SolneZa.SDK.Misc.Windows.CreateAccount(user, password, SolneZa.SDK.Misc.Windows.GetGuestGroup(), description)
			Catch ex As Exception
				LogManager.WriteError(ex)
				Throw New RemoteException(ex)
			End Try
		End Sub

		Public Function UserExists(user As String) As Boolean Implements IPlatformProvider.UserExists
			Try
				Return SolneZa.SDK.Misc.Windows.AccountExists(user)
			Catch ex As Exception
				LogManager.WriteError(ex)
				Throw New RemoteException(ex)
			End Try
		End Function

		Public Sub DeleteUser(user As String) Implements IPlatformProvider.DeleteUser
			Try
				SolneZa.SDK.Misc.Windows.DeleteAccount(user, "Guests")
			Catch ex As Exception
				LogManager.WriteError(ex)
				Throw New RemoteException(ex)
			End Try
		End Sub

	End Class

	Private Interface IPlatformProvider
		Function GetNumberOfProcessors() As Integer
		Function GetAllCpuUsage() As Integer()
		Function GetTotalSystemMemory() As Long
		Function GetFreeSystemMemory() As Long
		Function GetProcessCpu(pid As Integer, recursive As Boolean) As Double
		Function GetProcessMemory(pid As Integer, recursive As Boolean) As Long
		Sub CreateUser(user As String, password As String, description As String)
		Function UserExists(user As String) As Boolean
		Sub DeleteUser(user As String)
	End Interface

End Class
