Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

' Data types of the ServiceManager service that its proxy passes and returns, written as wsdl.exe
' generates them: public properties over backing fields, XmlType in the service's namespace.
Namespace ServiceManager

    ''' <summary>
    ''' Status of one service as the service manager reports it (SolneZa.SDK.Objects.ServiceStatusInfo
    ''' on the service side).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/ServiceManager")>  _
    Public Class ServiceStatusInfo
        
        Private initializedField As Boolean
        
        Private startTimeField As Date
        
        Private serviceStatusField As ServiceStatus
        
        Private serviceStatusTranslatedField As String
        
        Private processIdField As Integer
        
        Private ownerField As String
        
        Private friendlyNameField As String
        
        Private descriptionField As String
        
        Private serviceIdField As Integer
        
        Private interactWithDesktopField As Boolean
        
        Private bandwidthLastSecondField As UInteger
        
        Private cpuLastSecondField As Double
        
        Private memoryLastSecondField As Long
        
        Private memoryPercentageLastSecondField As Double
        
        '''<remarks/>
        Public Property Initialized() As Boolean
            Get
                Return Me.initializedField
            End Get
            Set
                Me.initializedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StartTime() As Date
            Get
                Return Me.startTimeField
            End Get
            Set
                Me.startTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceStatus() As ServiceStatus
            Get
                Return Me.serviceStatusField
            End Get
            Set
                Me.serviceStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceStatusTranslated() As String
            Get
                Return Me.serviceStatusTranslatedField
            End Get
            Set
                Me.serviceStatusTranslatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ProcessId() As Integer
            Get
                Return Me.processIdField
            End Get
            Set
                Me.processIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Owner() As String
            Get
                Return Me.ownerField
            End Get
            Set
                Me.ownerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FriendlyName() As String
            Get
                Return Me.friendlyNameField
            End Get
            Set
                Me.friendlyNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceId() As Integer
            Get
                Return Me.serviceIdField
            End Get
            Set
                Me.serviceIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InteractWithDesktop() As Boolean
            Get
                Return Me.interactWithDesktopField
            End Get
            Set
                Me.interactWithDesktopField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BandwidthLastSecond() As UInteger
            Get
                Return Me.bandwidthLastSecondField
            End Get
            Set
                Me.bandwidthLastSecondField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CpuLastSecond() As Double
            Get
                Return Me.cpuLastSecondField
            End Get
            Set
                Me.cpuLastSecondField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MemoryLastSecond() As Long
            Get
                Return Me.memoryLastSecondField
            End Get
            Set
                Me.memoryLastSecondField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MemoryPercentageLastSecond() As Double
            Get
                Return Me.memoryPercentageLastSecondField
            End Get
            Set
                Me.memoryPercentageLastSecondField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Travels by name; the names match SolneZa.Interfaces.Server.ServiceStatus, which callers convert
    ''' to and from by name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/ServiceManager")>  _
    Public Enum ServiceStatus
        
        '''<remarks/>
        StartError
        
        '''<remarks/>
        Unknown
        
        '''<remarks/>
        Disabled
        
        '''<remarks/>
        Stopped
        
        '''<remarks/>
        Starting
        
        '''<remarks/>
        Stopping
        
        '''<remarks/>
        Running
        
        '''<remarks/>
        Resuming
        
        '''<remarks/>
        Pausing
        
        '''<remarks/>
        Paused
        
        '''<remarks/>
        Processing
    End Enum

End Namespace
