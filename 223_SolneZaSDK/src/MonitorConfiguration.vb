Imports System.IO
Imports System.Reflection
Imports SolneZa.Interfaces.Database
Imports SolneZa.Interfaces.Server

''' <summary>
''' State of the monitor process this code runs in: its server, mode and status, the components
''' it started and the tool processes it launched.
''' </summary>
Public NotInheritable Class MonitorConfiguration

    Private Shared _status As ServiceStatus = ServiceStatus.Unknown
    Private Shared _masterServerId As Integer = 0
    Private Shared _thisServer As Objects.Server
    Private Shared _thisServerId As Integer?

    Public Shared Event MonitorStatusChanged(sender As Object, e As MonitorStatusChangedEventArgs)

    ''' <summary>
    ''' This server's id: as the monitor sets it; where nothing has set it (the monitor's web site),
    ''' the site setting that 221 MonitorWebService writes under a hidden name (its stand-in text).
    ''' </summary>
    Public Shared Property ThisServerId As Integer
        Get
            If _thisServerId.HasValue Then Return _thisServerId.Value
            Return CInt(Val(Utility.AppSettings("159423045")))
        End Get
        Set(value As Integer)
            _thisServerId = value
        End Set
    End Property

    Public Shared Property MonitorMode As MonitorMode

    Public Shared ReadOnly Property ServerComponents As New ArrayList

    Public Shared ReadOnly Property RegisteredProcesses As New List(Of Process)

    Public Shared Property Status As ServiceStatus
        Get
            Return _status
        End Get
        Set(value As ServiceStatus)
            Dim oldStatus = _status
            _status = value
            If oldStatus <> value Then
                RaiseEvent MonitorStatusChanged(Nothing, New MonitorStatusChangedEventArgs(oldStatus, value))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The server row of this monitor (ThisServerId), loaded once per id.
    ''' </summary>
    Public Shared ReadOnly Property ThisServer As Objects.Server
        Get
            If _thisServer Is Nothing OrElse _thisServer.ServerId <> ThisServerId Then
                _thisServer = New Objects.Server(ThisServerId)
            End If
            Return _thisServer
        End Get
    End Property

    ''' <summary>
    ''' Id of the master server: the first server flagged IsMaster, else 1 (Server.IsMaster counts
    ''' ServerId 1 as master).
    ''' </summary>
    Public Shared Property MasterServerId As Integer
        Get
            If _masterServerId = 0 Then
                For Each s As Objects.Server In Objects.Server.GetServers()
                    If s.IsMaster Then
                        _masterServerId = s.ServerId
                        Exit For
                    End If
                Next
                If _masterServerId = 0 Then _masterServerId = 1
            End If
            Return _masterServerId
        End Get
        Set(value As Integer)
            _masterServerId = value
        End Set
    End Property

    ''' <summary>
    ''' Folder of the helper programs the monitor starts ("tools" in the shared folder).
    ''' </summary>
    Public Shared ReadOnly Property MonitorToolsDirectory As String
        Get
            Return Path.Combine(Utility.GetSharedPath(), "tools")
        End Get
    End Property

    ''' <summary>
    ''' Loads an assembly that the runtime cannot find from the shared folder, by its simple name.
    ''' </summary>
    Public Shared Function AssemblyResolveEventHandler(sender As Object, args As ResolveEventArgs) As [Assembly]
        Dim file As String = Path.Combine(Utility.GetSharedPath(), args.Name.Split(","c)(0) & ".dll")
        If IO.File.Exists(file) Then
            Return [Assembly].LoadFrom(file)
        End If
        Return Nothing
    End Function

End Class

Public Class MonitorStatusChangedEventArgs
    Inherits EventArgs

    Public Sub New(oldStatus As ServiceStatus, newStatus As ServiceStatus)
        Me.OldStatus = oldStatus
        Me.NewStatus = newStatus
    End Sub

    Public ReadOnly Property OldStatus As ServiceStatus
    Public ReadOnly Property NewStatus As ServiceStatus
End Class
