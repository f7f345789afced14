' Adds crash-exit cleanup to the process controller and writes the current status into the
' tcaService table in the background. RaiseStatusUpdateAsync takes a GetStatus snapshot on a
' worker task and passes it to RaiseStatusUpdate, which builds and runs one UPDATE and closes the
' database connection however that ends.
Option Explicit On
Option Infer Off
Option Strict On

Imports System.Threading
Imports SolneZa
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Remote
Imports SolneZa.SDK.Utility
Imports SolneZa.Interfaces
Imports SolneZa.Interfaces.Server

Partial Public MustInherit Class ProcessController

#Region "Properties"

    Friend LockObject As New Object

#End Region

#Region "Methods"

#Region "Constructoros"

#End Region

#Region "Public"


#End Region

#Region "Protected"

    ''' <summary>
    ''' Ends the handling of a crash: the port maps are released unless the process runs again.
    ''' </summary>
    Protected Sub HandleProcessExit()
        ' HasExited is checked at this point, so a process that is running again keeps its port
        ' maps.
        If HasExited() Then DeletePortMaps()
    End Sub

#End Region

#Region "Friend"

    ''' <summary>
    ''' Fire-and-forget: the task is neither awaited nor observed. GetStatus runs on the worker
    ''' thread, so the row receives the status as of when the task runs.
    ''' </summary>
    Friend Sub RaiseStatusUpdateAsync()
        Dim task As New Task(Sub()
                                 Me.RaiseStatusUpdate(GetStatus())
                             End Sub)
        task.Start()
    End Sub

    ''' <summary>
    ''' The culture is switched to invariant so numbers such as CPU are formatted with a dot in the
    ''' SQL text, and it is restored in Finally. Every exception is swallowed silently.
    ''' </summary>
    Private Sub RaiseStatusUpdate(status As ServiceStatusInfo)
        Dim Current As Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
        Dim db As Interfaces.Database.IDatabaseProvider = Nothing
        Try
            Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
            db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
            ' LastUpdate comes from the status StartTime in UTC, using the provider's own date
            ' format and quote characters.
            Dim q As String = String.Format("LastUpdate={0}{1}{2}", db.DateTimeStartQuote, status.StartTime.ToUniversalTime().ToString(db.DateTimeFormat, System.Globalization.CultureInfo.InvariantCulture.DateTimeFormat), db.DateTimeEndQuote)
            ' Both branches issue the same statement. PowerState is 1 only for Paused, and Status
            ' and StatusID both receive the numeric status.
            If status.ServiceStatus = ServiceStatus.Running Then
                db.ExecuteNonQuery(String.Format("UPDATE tcaService SET {6},Status={2},PowerState={1},StatusID={2},PID={3},CPU={4},Memory={5} WHERE ServiceID={0}", _
                    status.ServiceId, _
                    IIf(status.ServiceStatus = ServiceStatus.Paused, 1, 0), _
                    CInt(status.ServiceStatus), _
                    status.ProcessId, _
                    status.CpuLastSecond, _
                    status.MemoryLastSecond, _
                    q))
            Else
                db.ExecuteNonQuery(String.Format("UPDATE tcaService SET {6},Status={2},PowerState={1},StatusID={2},PID={3},CPU={4},Memory={5} WHERE ServiceID={0}",
                                                 status.ServiceId,
                    IIf(status.ServiceStatus = ServiceStatus.Paused, 1, 0),
                    CInt(status.ServiceStatus),
                                                 status.ProcessId,
                    status.CpuLastSecond,
                    status.MemoryLastSecond,
                                                 q))
            End If
        Catch
        Finally
            Thread.CurrentThread.CurrentCulture = Current
            ' Errors while disconnecting are ignored so the culture restore above always takes
            ' effect.
            If db IsNot Nothing Then
                Try
                    db.Disconnect()
                Catch
                End Try
            End If
        End Try
    End Sub

#End Region

#End Region

End Class
