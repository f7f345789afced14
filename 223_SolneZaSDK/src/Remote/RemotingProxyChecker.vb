Imports System.Timers

Namespace Remote
    Public Class RemotingProxyChecker
        Private proxy As IRemotingProxy
        ''' <summary>
        ''' System.Timers.Timer raises Elapsed on a thread-pool thread, so ProxyDisconnected
        ''' handlers run there.
        ''' </summary>
        Private WithEvents Timer As New Timer

        Public Event ProxyDisconnected(ByVal sender As Object, ByVal e As EventArgs)

        ''' <summary>
        ''' Pings the given proxy once a second until a ping fails.
        ''' </summary>
        Public Sub Start(ByVal proxy As IRemotingProxy)
            Me.proxy = proxy
            Timer.Interval = 1000
            Timer.Enabled = True
            Timer.Start()
        End Sub

        Private Sub Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) _
            Handles Timer.Elapsed
            Try
                proxy.Ping()
            Catch
                ' Stopping first means one failure raises ProxyDisconnected only once, and
                ' checking resumes only after a new Start call.
                Timer.Stop()
                RaiseEvent ProxyDisconnected(Me, New EventArgs())
            End Try
        End Sub
    End Class

End Namespace
