' Runs one task step as a remotable object. Start unpacks its arguments, loads the TaskStep
' record, creates the configured StepBase subclass by reflection and subscribes to its message and
' status events. Progress and log messages are written to the TaskStep record. A terminal status,
' or a failure inside Start, goes to OnStepComplete, which runs a registered command with this
' controller and the completion arguments. The remoting lease renews every 30 seconds until the
' step ends, and keeps renewing while the completion command is still running.
Imports SolneZa.TaskScheduler.ModuleApi

Public Class StepController
    Inherits MarshalByRefObject
    Implements Interfaces.IStepRemoteControl, Runtime.Remoting.Lifetime.ISponsor

    ''' <summary>
    ''' Filled from Start's second argument. OnStepComplete uses it to look up the command to run,
    ''' and it stays empty until Start runs.
    ''' </summary>
    Private _completedCommandName As String = String.Empty
    Private _stepArguments As StepArguments
    Private _currentStep As Objects.TaskStep
    Private _currentStepProcess As StepBase
    ''' <summary>
    ''' Set True when the step reaches a terminal status, when Start fails, or when Cancel arrives
    ''' before any process exists. Renewal reads it to stop renewing the lease.
    ''' </summary>
    Private _cancelCalled As Boolean = False
    ''' <summary>
    ''' True only while OnStepComplete runs, so Renewal keeps the object alive until the completion
    ''' command returns.
    ''' </summary>
    Private _onStepCompleteCalled As Boolean = False
    ''' <summary>
    ''' Last status reported by the process. Status falls back to it when no process exists.
    ''' </summary>
    Private _stepStatus As ModuleApi.StepStatus = ModuleApi.StepStatus.NotExecuted

#Region "Logging Step Messages"

    ''' <summary>
    ''' Exceptions are swallowed so a failure while logging is not raised back into the step process
    ''' that sent the event.
    ''' </summary>
    Private Sub _CurrentStepProcess_StepMessage(ByVal sender As Object, ByVal e As StepMessageEventArgs)
        Try
            Select Case e.Message
                Case StepBase.UpdateProgressMessage
                    ' Saves only on a real change. For example, ten updates at 40 cause one write.
                    If _currentStep.Progress <> e.Progress Then
                        _currentStep.Progress = e.Progress
                        _currentStep.Save()
                    End If
                Case StepBase.WriteLogMessage
                    _currentStep.AppendToLog(e.Arguments.ToString, e.Progress, e.Debug)
                    SolneZa.SDK.LogManager.WriteDebug(e.Arguments.ToString)
                Case StepBase.WriteOverLastLogMessage
                    ' In debug mode the console's last line is cleared first, so the console and
                    ' the stored log both show the replacement instead of an extra line.
                    If SolneZa.SDK.Utility.IsDebugEnabled Then SolneZa.SDK.Misc.ConsoleUtilities.ClearLastLine()
                    _currentStep.RewriteLastLogEntry(e.Arguments.ToString, e.Progress, e.Debug)
                    SolneZa.SDK.LogManager.WriteDebug(e.Arguments.ToString)
            End Select
        Catch
        End Try
    End Sub

#End Region

#Region "Tracking Step Status"

    Private Sub _CurrentStepProcess_StepStatusChanged(ByVal sender As Object, ByVal e As StepStatusChangedEventArgs)
        _stepStatus = e.CurrentStatus
        Select Case e.CurrentStatus
            ' Any of these three statuses ends the step and passes the process's Response and
            ' Exception on. Other statuses only update _stepStatus.
            Case StepStatus.Canceled, StepStatus.Completed, StepStatus.[Error]
                _cancelCalled = True
                OnStepComplete(New StepCompletedEventArgs(e.CurrentStatus, _currentStepProcess.Response, _currentStepProcess.Exception))
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Forwards the cancel only while the process is executing. If no process exists yet, only the
    ''' flag is set so the lease can lapse. In any other state nothing happens.
    ''' </summary>
    Public Sub Cancel() Implements Interfaces.IStepRemoteControl.Cancel
        If _currentStepProcess IsNot Nothing AndAlso _currentStepProcess.Status = StepStatus.Executing Then
            _currentStepProcess.Cancel()
        ElseIf _currentStepProcess Is Nothing Then
            _cancelCalled = True
        End If
    End Sub

    Public ReadOnly Property StepArguments() As StepArguments Implements Interfaces.IStepRemoteControl.StepArguments
        Get
            Return _stepArguments
        End Get
    End Property

    ''' <summary>
    ''' arguments must be an Object array: index 0 is the StepArguments and index 1 is the
    ''' completion command name. A thread database connection is opened if needed and closed in
    ''' Finally only when this call created it.
    ''' </summary>
    Public Sub Start(arguments As Object)
        Dim parameters As Object() = DirectCast(arguments, Object())
        Dim createdLocalThreadConnection As Boolean = False
        Try
            createdLocalThreadConnection = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManagerForThread
            _stepArguments = DirectCast(parameters(0), ModuleApi.StepArguments)
            _completedCommandName = CStr(parameters(1))

            _currentStep = New Objects.TaskStep(Me.StepArguments.TaskId, Me.StepArguments.StepId)
            ' Empties the step's stored log so this run starts with no entries.
            _currentStep.ClearLogs()

            'Create our step process
            _currentStepProcess = DirectCast(AppDomain.CurrentDomain.CreateInstanceAndUnwrap(Me.StepArguments.ProcessClass.Split(","c)(1).Trim(), Me.StepArguments.ProcessClass.Split(","c)(0).Trim()), StepBase)
            ' ProcessClass has the form "Type, Assembly". The second part is passed as the
            ' assembly and the first part as the type. For example, "My.Steps.CopyStep, MySteps"
            ' creates My.Steps.CopyStep from MySteps.
            If _currentStepProcess Is Nothing Then Throw New Exception($"Failed to create instance of StepBase sub-classed object '{ Me.StepArguments.ProcessClass }' specified.")

            'Set the ServerId
            _currentStepProcess.ServerId = _currentStep.ServerId

            'add our handlers
            AddHandler _currentStepProcess.MessageNotification, AddressOf _CurrentStepProcess_StepMessage
            ' Both handlers are attached before Start, so messages raised during startup are not
            ' missed.
            AddHandler _currentStepProcess.StatusChangeNotification, AddressOf _CurrentStepProcess_StepStatusChanged
            'start new step
            _currentStepProcess.Start(Me.StepArguments)
        Catch ex As Exception
            ' Any failure during setup or start is reported as an Error completion with no
            ' response. The flag lets the lease expire.
            _cancelCalled = True
            SolneZa.SDK.LogManager.WriteError(ex)
            OnStepComplete(New StepCompletedEventArgs(StepStatus.[Error], Nothing, ex))
        Finally
            If createdLocalThreadConnection Then SolneZa.SDK.Database.DatabaseManager.DisconnectThreadConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Passes {controller, event args} to the named command and runs it under a lock on the command
    ''' proxy, so two completions cannot run it at the same time. If execution fails with a cast or
    ''' serialization error, the call is repeated with the exception replaced by a plain Exception
    ''' that holds the original message and full text.
    ''' </summary>
    Private Sub OnStepComplete(ByVal e As StepCompletedEventArgs)
        _onStepCompleteCalled = True
        Try
            Dim parameters As Object = New Object() {Me, e}
            Dim completedAction As SolneZa.SDK.Proxies.CommandProxy = SolneZa.SDK.AppDomainManager.GetCommand(Me.CompletedCommandName)
            If completedAction Is Nothing Then Throw New Exception($"Failed to retrieve BaseProcess.{ Me.CompletedCommandName }, command is not registered")
            SyncLock completedAction
                completedAction.Execute(parameters)
            End SyncLock
        Catch ice As InvalidCastException When e.Exception IsNot Nothing
            OnStepComplete(New StepCompletedEventArgs(e.Status, e.Response, New Exception(e.Exception.Message, New Exception(e.Exception.ToString))))
        Catch se As Runtime.Serialization.SerializationException When e.Exception IsNot Nothing
            OnStepComplete(New StepCompletedEventArgs(e.Status, e.Response, New Exception(e.Exception.Message, New Exception(e.Exception.ToString))))
        Catch ex As Exception
            SolneZa.SDK.LogManager.WriteError(ex)
        Finally
            _onStepCompleteCalled = False
        End Try
    End Sub

    ''' <summary>
    ''' Reports the live process status when one exists. Otherwise it reports the last recorded
    ''' status, which is NotExecuted before Start.
    ''' </summary>
    Public ReadOnly Property Status() As StepStatus Implements Interfaces.IStepRemoteControl.Status
        Get
            If _currentStepProcess IsNot Nothing Then
                Return _currentStepProcess.Status
            Else
                Return _stepStatus
            End If
        End Get
    End Property

#Region "ISponsor Members"

    Public Overrides Function InitializeLifetimeService() As Object
        'Overriding the InitializeLifetimeService and set one of 
        'the lease distance to be renewed on every call.

        Dim lease As Runtime.Remoting.Lifetime.ILease = CType(MyBase.InitializeLifetimeService(), Runtime.Remoting.Lifetime.ILease)
        ' Lease settings can change only in the Initial state. This object registers itself as
        ' sponsor so Renewal is consulted whenever the 30-second lease expires.
        If lease.CurrentState = Runtime.Remoting.Lifetime.LeaseState.Initial Then
            lease.InitialLeaseTime = TimeSpan.FromSeconds(30)
            lease.RenewOnCallTime = TimeSpan.FromSeconds(30)
            lease.SponsorshipTimeout = TimeSpan.FromSeconds(30)
            lease.Register(Me)
        End If
        Return lease

    End Function

    ''' <summary>
    ''' This function will be called when the lease time has been expired.
    ''' We have to renew the lease to keep this object alive.
    ''' </summary>
    Public Function Renewal(ByVal lease As Runtime.Remoting.Lifetime.ILease) As TimeSpan Implements Runtime.Remoting.Lifetime.ISponsor.Renewal

        'Renewing the lease for 30 seconds every time this function is called.

        Dim renewLease As Boolean = True

        'Stop renewing once the step has been cancelled or has finished.
        If _cancelCalled = True Then
            renewLease = False
        End If
        'Keep renewing while the completion command is being executed.
        If _onStepCompleteCalled Then
            renewLease = True
        End If

        ' When not renewing, the object is disconnected from remoting and zero is returned, so the
        ' lease ends.
        If renewLease Then
            Renewal = TimeSpan.FromSeconds(30)
        Else
            Runtime.Remoting.RemotingServices.Disconnect(Me)
            Renewal = TimeSpan.FromSeconds(0)
        End If

        Return Renewal
    End Function

    ''' <summary>
    ''' Exposed through IStepRemoteControl. It returns the same name OnStepComplete uses, and it is
    ''' empty before Start.
    ''' </summary>
    Public ReadOnly Property CompletedCommandName() As String Implements Interfaces.IStepRemoteControl.CompletedCommandName
        Get
            Return _completedCommandName
        End Get
    End Property

#End Region

End Class
