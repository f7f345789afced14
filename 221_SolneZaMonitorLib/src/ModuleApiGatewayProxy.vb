''' <summary>
''' Gateway reachable over remoting that handles command messages. It answers some through Monitor
''' hooks and runs the rest as named commands found through SDK.AppDomainManager. Its lifetime lease
''' is sponsored by the object itself: Ping records the time, and Renewal extends the lease by 60
''' seconds only while the last ping is at most 60 seconds old. Callers must therefore keep pinging
''' within that window. When renewal stops, and on Dispose, the object is disconnected from
''' remoting, on Linux only.
''' </summary>
Public Class ModuleApiGatewayProxy
    Inherits MarshalByRefObject
    Implements SDK.Remote.IModuleApiGatewayProxy
    Implements SDK.Remote.IRemotingProxy
    Implements IDisposable
    Implements System.Runtime.Remoting.Lifetime.ISponsor

    ''' <summary>
    ''' Set by Dispose(Boolean) so that a repeated Dispose does not disconnect again.
    ''' </summary>
    Private Done As Boolean = False
    ''' <summary>
    ''' Starts as DateTime.MinValue, so a renewal request before the first Ping finds it stale.
    ''' </summary>
    Private lastPing As DateTime

    ''' <summary>
    ''' Sends a message to the provider
    ''' </summary>
    Public Sub SendMessage(ByRef e As SDK.Remote.ModuleApiMessageArgs) Implements SDK.Remote.IModuleApiGatewayProxy.SendMessage
        ' Only command messages are handled; other types return with Success unchanged.
        Select Case e.MessageType
            Case SDK.Remote.ModuleApiMessageType.Command
                ' Three message names are answered by Monitor hooks before any command lookup, and
                ' the names are compared case-sensitively.
                If e.Message = "get_CachedService" Then
                    e.Response = Monitor.InvokeInfoHook()
                    e.Success = True
                    Exit Sub
                End If

                If e.Message = "renewthumbprint" Then
                    Monitor.InvokeRefreshHook()
                    e.Success = True
                    Exit Sub
                End If

                If e.Message = "bindips" Then
                    Dim args As Object() = DirectCast(e.Arguments, Object())
                    ' bindips expects an Object array of at least four entries: three converted to
                    ' String and a fourth to Boolean. A shorter array or a failed conversion
                    ' throws out of SendMessage, since this path has no Try.
                    e.Response = Monitor.InvokeStringHook(New Object() {CStr(args(0)), CStr(args(1)), CStr(args(2)), CBool(args(3))})
                    e.Success = True
                    Exit Sub
                End If

                Dim command As SolneZa.SDK.Proxies.CommandProxy = SDK.AppDomainManager.GetCommand(e.Message)
                If command Is Nothing Then
                    e.Exception = New Exception(String.Format("Command '{0}' is not a valid command on this provider or service", e.Message))
                    e.Success = False
                    Exit Sub
                End If

                Dim ex As Exception

                'We must lock the call so another thread doesn't try and use the same module instance we are using here
                SyncLock command

                    ' With WaitForResponse the command runs on this thread under the lock.
                    ' Primitive and String results pass through as they are; other results are
                    ' serialized with ObjectToXml.
                    If e.WaitForResponse Then
                        Try
                            command.Execute(e.Arguments)

                            If command.ReturnValue Is Nothing Then
                                e.Response = Nothing
                            ElseIf command.ReturnValue.GetType.IsPrimitive OrElse TypeOf command.ReturnValue Is String Then
                                e.Response = command.ReturnValue
                            Else
                                e.Response = SDK.Misc.ObjectXml.ObjectToXml(command.ReturnValue)
                            End If

                            ' A command that records its own Exception still reports Success True,
                            ' and that exception is passed back.
                            e.Exception = command.Exception
                            e.Success = True
                        Catch ex
                            SDK.LogManager.WriteError(ex)
                            e.Exception = ex
                            e.Success = False
                        End Try
                    Else
                        Try
                            ' The queued work runs after the SyncLock is released, so the lock
                            ' guards only the queueing. Success reports whether the item was
                            ' queued, not the command's outcome.
                            e.Success = Threading.ThreadPool.QueueUserWorkItem(AddressOf command.Execute, e.Arguments)
                        Catch ex
                            SDK.LogManager.WriteError(ex)
                            e.Exception = ex
                            e.Success = False
                        End Try
                    End If
                End SyncLock
        End Select
    End Sub

    Public Overrides Function InitializeLifetimeService() As Object
        Dim lease As System.Runtime.Remoting.Lifetime.ILease = DirectCast(MyBase.InitializeLifetimeService(), System.Runtime.Remoting.Lifetime.ILease)
        If lease.CurrentState = System.Runtime.Remoting.Lifetime.LeaseState.Initial Then
            ' The three lease times can be set only while the lease is still in the Initial state;
            ' otherwise the base lease is returned unchanged.
            lease.InitialLeaseTime = TimeSpan.FromSeconds(60)
            lease.RenewOnCallTime = TimeSpan.FromSeconds(60)
            lease.SponsorshipTimeout = TimeSpan.FromSeconds(60)
            lease.Register(Me)
        End If
        Return lease
    End Function

    Public Function Renewal(lease As System.Runtime.Remoting.Lifetime.ILease) As TimeSpan Implements System.Runtime.Remoting.Lifetime.ISponsor.Renewal
        ' Example: a ping 45 seconds ago renews the lease for 60 seconds, while one 61 seconds ago
        ' returns zero and lets the lease expire.
        If Now.Subtract(lastPing).TotalSeconds <= 60 Then
            Return TimeSpan.FromSeconds(60)
        Else
            If SDK.Misc.Server.GetCurrentOperatingSystem() = SDK.Objects.OperatingSystem.Linux Then
                System.Runtime.Remoting.RemotingServices.Disconnect(Me)
            End If
            Return TimeSpan.FromSeconds(0)
        End If
    End Function

    Public Sub Ping() Implements SolneZa.SDK.Remote.IModuleApiGatewayProxy.Ping, SolneZa.SDK.Remote.IRemotingProxy.Ping
        lastPing = Now
    End Sub

    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not (Done) Then
            If disposing Then
                If SDK.Misc.Server.GetCurrentOperatingSystem() = SDK.Objects.OperatingSystem.Linux Then
                    System.Runtime.Remoting.RemotingServices.Disconnect(Me)
                End If
            End If
        End If
        ' Done is set even when disposing is False, so a later Dispose(True) does nothing.
        Done = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
