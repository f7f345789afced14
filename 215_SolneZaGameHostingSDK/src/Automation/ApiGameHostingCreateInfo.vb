Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Namespace Automation
	''' <summary> 
	''' A simple object to store all GameHosting data to create a serice 
	''' </summary> 
	<Serializable()> _
	Public Class ApiGameHostingCreateInfo
		''' <summary> 
		''' Gets or sets the User ID to create the service for 
		''' </summary> 
		Public Property UserId() As Integer
		''' <summary> 
		''' Gets or sets the Server ID to create the service on 
		''' </summary> 
		Public Property ServerId() As Integer
		''' <summary> 
		''' Gets or sets the Datacenter ID to create the service in 
		''' </summary> 
		Public Property DatacenterId() As Integer
		''' <summary> 
		''' Gets or sets the Game type to create 
		''' </summary> 
		Public Property GameId() As Integer
		''' <summary> 
		''' Gets or sets the IP Address to use 
		''' </summary> 
		Public Property IpAddress() As String
		''' <summary> 
		''' Gets or sets if the system should select the port automatically or not 
		''' </summary> 
		Public Property AutomaticPort() As Boolean
		''' <summary> 
		''' Gets or sets the Port to use. Can be left 0 if allocate software ports is set to false on the Game Settings and then Port Level is used. 
		''' </summary> 
		Public Property Port() As Integer
		''' <summary> 
		''' Gets or sets the number of Slots to create 
		''' </summary> 
		Public Property Slots() As Integer
		''' <summary> 
		''' Gets or sets if this service is Private or not 
		''' </summary> 
		Public Property [Private]() As Boolean
		''' <summary> 
		''' Gets or sets the Service Startup 
		''' </summary> 
		Public Property StartUp() As ServiceStartup
		''' <summary> 
		''' Gets or sets the Process Priority 
		''' </summary> 
		Public Property Priority() As System.Diagnostics.ProcessPriorityClass
		''' <summary> 
		''' Gets or sets the Process affinity 
		''' </summary> 
		Public Property Affinity() As Long
		''' <summary> 
		''' Gets or sets the Numa Node 
		''' </summary> 
		Public Property NumaNode() As Integer
		''' <summary> 
		''' Gets or sets if this service is branded 
		''' </summary> 
		Public Property Branded() As Boolean
		''' <summary> 
		''' Gets or sets if this service will be started after it is created 
		''' </summary> 
		Public Property StartAfterCreated() As Boolean
		''' <summary> 
		''' Gets or sets the User ID who created this service 
		''' </summary> 
		Public Property CreatedBy() As Integer
		''' <summary> 
		''' Gets or sets if this service should be deleted in the future 
		''' </summary> 
		Public Property ScheduleDelete() As Boolean
		''' <summary> 
		''' Gets or sets the date the service is scheduled to be deleted at 
		''' </summary> 
		Public Property DeleteTimeUtc() As Date
		''' <summary> 
		''' Gets or sets if the owner of this service should be deleted when the service is deleted 
		''' </summary> 
		Public Property DeleteOwner() As Boolean
		''' <summary> 
		''' Gets or sets the Custom Variables for this service 
		''' </summary> 
		Public Property Variables() As XmlField
		''' <summary> 
		''' Gets or sets the Package ID for this service 
		''' </summary> 
		Public Property UserPackageId() As Integer
		''' <summary> 
		''' Gets or sets what Games this service is allowed to switch to 
		''' </summary> 
		Public Property GameSwitchingAllowedGames() As String()
		''' <summary> 
		''' Gets or sets the unique billing id for this service 
		''' </summary> 
		Public Property BillingId() As String
		''' <summary> 
		''' Gets or sets the CPU Limit for this service 
		''' </summary> 
		Public Property CpuLimit() As Integer
		''' <summary> 
		''' Gets or sets the Virtual Memory Limit in MB for this service 
		''' </summary> 
		Public Property VirtualMemoryLimitMB() As Integer
		''' <summary> 
		''' Gets or sets the Memory Limit in MB for this service 
		''' </summary> 
		Public Property MemoryLimitMB() As Integer
	End Class
End Namespace
