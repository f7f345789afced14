Imports SolneZa.Interfaces.Server

Namespace Proxies
Public NotInheritable Class CommandProxy
	Inherits MarshalByRefObject
	Implements ICommand
	Implements System.Runtime.Remoting.Lifetime.ISponsor

	Public Delegate Function CommandDelegate(ByVal args As Object) As Object
	Public ReadOnly Property Command() As CommandDelegate
		Get
			Return m_command
		End Get
	End Property

	Private m_name As String = String.Empty
	Private m_exception As Exception
	''' <summary>
	''' Status starts as NotExecuted, which Renewal treats the same as Executing, so a proxy that
	''' has not run yet keeps its lease.
	''' </summary>
	Private m_status As CommandStatus = CommandStatus.NotExecuted
	Private m_arguments As Object
	Private m_returnValue As Object
	Private m_command As CommandDelegate
	''' <summary>
	''' When set, Renewal keeps extending the lease even after the command has completed or failed.
	''' </summary>
	Private m_keepAlive As Boolean = False
	''' <summary>
	''' NeverDie is read only in InitializeLifetimeService; when set, the object gets no lease and
	''' remoting never expires it.
	''' </summary>
	Private m_neverDie As Boolean = False

	Public Sub New(ByVal command As CommandDelegate)
		m_command = command
	End Sub

	''' <summary>Pings this instance.</summary>
	Public Sub Ping()
	End Sub

	Public Property KeepAlive() As Boolean
		Get
			Return m_keepAlive
		End Get
		Set(ByVal value As Boolean)
			m_keepAlive = value
		End Set
	End Property

	Public Property NeverDie() As Boolean
		Get
			Return m_neverDie
		End Get
		Set(ByVal value As Boolean)
			m_neverDie = value
		End Set
	End Property

	Public ReadOnly Property Arguments As Object Implements ICommand.Arguments
		Get
			Return m_arguments
		End Get
	End Property

	Public Property CommandName() As String Implements ICommand.CommandName
		Get
			Return m_name
		End Get
		Set(ByVal value As String)
			m_name = value
		End Set
	End Property

	Public Property [Exception]() As Exception Implements ICommand.Exception
		Get
			Return m_exception
		End Get
		Set(ByVal value As Exception)
			' Database exceptions, and types whose full name contains either fragment, are
			' replaced by a plain Exception holding only the message, so callers never get the
			' original type, inner exception or stack trace.
			If TypeOf value Is Database.DatabaseException OrElse value.GetType().FullName.IndexOf(A.a(392261139)) <> -1 OrElse value.GetType().FullName.IndexOf(A.a(392261180)) <> -1 Then
				m_exception = New Exception(value.Message)
			Else
				m_exception = value
			End If
		End Set
	End Property

	Public Sub Execute(ByVal args As Object) Implements ICommand.Execute
		Try
			' Make sure to properly grab multicase delegates for commands that support use of multicase delegates.
			Dim delegates As [Delegate]() = m_command.GetInvocationList()
			' Only the first target in the invocation list is kept and invoked; m_command is
			' overwritten, so later calls and the Command property also see just that one
			' delegate.
			m_command = CType(delegates(0), CommandDelegate)

			' Status moves from NotExecuted to Executing to Completed, or to Error on any throw,
			' and Renewal decides on these values.
			Status = CommandStatus.Executing
			m_arguments = args
			ReturnValue = m_command(m_arguments)
			Status = CommandStatus.Completed
		Catch ex As Exception
			If TypeOf ex Is Database.DatabaseException OrElse ex.GetType().FullName.IndexOf(A.a(392261139)) <> -1 OrElse ex.GetType().FullName.IndexOf(A.a(392261180)) <> -1 Then
				' Filtered exceptions are logged in full here first, because only their message
				' survives in the wrapper.
				LogManager.WriteError(ex)
				[Exception] = New Exception(ex.Message)
			Else
				[Exception] = ex
			End If

			Status = CommandStatus.Error
		End Try
	End Sub

	Public Property ReturnValue() As Object Implements ICommand.ReturnValue
		Get
			Return m_returnValue
		End Get
		Set(ByVal value As Object)
			m_returnValue = value
		End Set
	End Property

	Public Property Status() As CommandStatus Implements ICommand.Status
		Get
			Return m_status
		End Get
		Set(ByVal value As CommandStatus)
			m_status = value
		End Set
	End Property

	Public Overrides Function InitializeLifetimeService() As Object ' Override for ISponsor
		' Returning Nothing gives an infinite lifetime.
		If NeverDie Then
			Return Nothing
		Else
			Dim lease As Runtime.Remoting.Lifetime.ILease = CType(MyBase.InitializeLifetimeService(), System.Runtime.Remoting.Lifetime.ILease)
			' Lease times can only be set while the lease is still Initial, so a lease already in
			' use is returned unchanged.
			If lease.CurrentState = System.Runtime.Remoting.Lifetime.LeaseState.Initial Then
				lease.InitialLeaseTime = System.TimeSpan.FromSeconds(60)
				lease.RenewOnCallTime = System.TimeSpan.FromSeconds(60)
				lease.SponsorshipTimeout = System.TimeSpan.FromSeconds(60)
				' Registering the proxy as its own sponsor means Renewal is asked when the lease
				' runs out.
				lease.Register(Me)
			End If

			Return lease
		End If
	End Function

	Public Function Renewal(ByVal lease As Runtime.Remoting.Lifetime.ILease) As TimeSpan _
		Implements System.Runtime.Remoting.Lifetime.ISponsor.Renewal
		Dim CanRenew As Boolean = True

		' Without KeepAlive, a proxy renews only while NotExecuted or Executing; for example,
		' after Completed it is disconnected at the next expiry.
		If Not KeepAlive Then
			Select Case Status
				Case CommandStatus.Completed, CommandStatus.Error
					CanRenew = False
				Case Else
					CanRenew = True
			End Select
		End If

		If CanRenew Then
			Return System.TimeSpan.FromSeconds(180)
		Else
			' Disconnecting stops remoting access to the object, and the zero span lets the lease
			' expire.
			System.Runtime.Remoting.RemotingServices.Disconnect(Me)
			Return TimeSpan.Zero
		End If
	End Function
End Class
End Namespace
