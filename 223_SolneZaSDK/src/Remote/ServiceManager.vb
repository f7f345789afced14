Imports System.IO

Namespace Remote
    Public NotInheritable Class ServiceManager
        Private Shared _instance As IServiceManagerProxy
        Private Shared sync As New Object
        Private Shared lastMessageProcessed As Date = #1/1/1900#
        Private Shared lastPidProcessed As Date = #1/1/1900#
        Private Shared managerPid As Integer = -1

        Private Sub New()
        End Sub

        Private Shared Function GetTrackedInstance() As IServiceManagerProxy
            If _instance Is Nothing Then
                SyncLock sync
                    _instance = CreateInstance()
                End SyncLock
            Else
                Try
                    CType(_instance, IRemotingProxy).Ping()
                Catch
                    SyncLock sync
                        _instance = CreateInstance()
                    End SyncLock
                End Try
            End If

            Return _instance
        End Function

        Private Shared Function CreateInstance() As IServiceManagerProxy
            lastMessageProcessed = File.GetLastWriteTimeUtc("\.pid.sys.modules")

            If (lastPidProcessed < lastMessageProcessed) Then
                managerPid = CType(Misc.FileSystem.ReadAllText("\.pid.sys.modules"), Integer)
                lastPidProcessed = Now.ToUniversalTime()
            End If


            If Utility.IsWebEnvironment() Then
                Throw New InvalidOperationException(Resources.Remote.ServiceManager.Message_InvalidOperation)
            End If
            Dim connectionString As String = String.Format("tcp://localhost:{0}/MonitorService", Misc.FileSystem.ReadAllText("Monitor.exe.service"))
            Dim instance As Object = Activator.GetObject(GetType(MarshalByRefObject), connectionString)
            If (instance Is Nothing) Then
                Throw _
                    New Exception(
                        Resources.Remote.ServiceManager.Message_CouldNotConnectFormat(MonitorConfiguration.ThisServer.Name,
                                                                                      MonitorConfiguration.ThisServerId))
            End If
            Return CType(instance, IServiceManagerProxy)
        End Function

        ''' <summary>
        ''' 	Gets an instance of the IServiceManagerProxy so the application can communicate with the SolneZa Service Manager
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>If you are using this class to manage a process without the service manager in this machine, then use the same proxy object,
        ''' Never call GetInstance() twice because the registerd to events will be lost</remarks>
        Public Shared Function GetInstance() As IServiceManagerProxy
            Return CreateInstance()
        End Function
    End Class
End Namespace
