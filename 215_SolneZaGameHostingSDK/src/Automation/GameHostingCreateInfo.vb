Namespace Automation
''' <summary>
''' Defines the required parameters to create a game service
''' </summary>
<Serializable>
Public Structure GameHostingCreateInfo

    ''' <summary>
    ''' User ID to assign to the service
    ''' </summary>
    Public UserId As Integer

    ''' <summary>
    ''' Server ID to assign to the service
    ''' </summary>
    Public ServerId As Integer

    ''' <summary>
    ''' Game ID to assign to the service
    ''' </summary>
    Public GameId As Integer

    ''' <summary>
    ''' IP Address to assign to the service
    ''' </summary>
    Public IpAddress As String

    ''' <summary>
    ''' Set to True to use automatic port selection
    ''' </summary>
    Public AutomaticPort As Boolean

    ''' <summary>
    ''' Set a custom port or -1 to use game default
    ''' </summary>
    Public Port As Integer

    ''' <summary>
    ''' Slot count
    ''' </summary>
    Public Slots As Integer

    ''' <summary>
    ''' Set to True to hide the service on the server website
    ''' </summary>
    Public [Private] As Boolean

    ''' <summary>
    ''' Service startup setting
    ''' </summary>
    Public StartUp As Global.SolneZa.SDK.Objects.ServiceStartup

    ''' <summary>
    ''' Service startup priority
    ''' </summary>
    Public Priority As ProcessPriorityClass

    ''' <summary>
    ''' Process affinity or -1 for default affinity
    ''' </summary>
    Public Affinity As Long

    ''' <summary>
    ''' Numa node or -1 for server or user numa node selection
    ''' </summary>
    Public NumaNode As Integer

    ''' <summary>
    ''' Create as branded or NOT
    ''' </summary>
    Public Branded As Boolean

    ''' <summary>
    ''' Start the service right after it was created
    ''' </summary>
    Public StartAfterCreated As Boolean

    ''' <summary>
    ''' Created by user ID for logging purposes
    ''' </summary>
    Public CreatedBy As Integer

    ''' <summary>
    ''' Enable auto-removal of service
    ''' </summary>
    Public ScheduleDelete As Boolean

    ''' <summary>
    ''' UTC date/time for auto-removal
    ''' </summary>
    Public DeleteTimeUtc As DateTime

    ''' <summary>
    ''' True to remove the owner of this service when the service has been removed
    ''' </summary>
    Public DeleteOwner As Boolean

    ''' <summary>
    ''' Custom variable string
    ''' </summary>
    Public Variables As String

    ''' <summary>
    ''' User Package ID
    ''' </summary>
    Public UserPackageId As Integer

    ''' <summary>
    ''' Allowed switchable game names
    ''' </summary>
    Public GameSwitchingAllowedGames As String()

    ''' <summary>
    ''' Billing Item ID (from the billing system)
    ''' </summary>
    Public BillingId As String

    ''' <summary>
    ''' Maximum CPU usage percent
    ''' </summary>
    Public CpuLimit As Integer

    ''' <summary>
    ''' Maximum virtual memory usage in MBs
    ''' </summary>
    Public VirtualMemoryLimitMB As Integer

    ''' <summary>
    ''' Maximum memory usage in MBs
    ''' </summary>
    Public MemoryLimitMB As Integer
End Structure
End Namespace
