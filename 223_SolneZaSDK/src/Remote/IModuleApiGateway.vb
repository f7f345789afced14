Imports System.IO

Namespace Remote
    Public NotInheritable Class IModuleApiGateway
        ''' <summary>
        ''' Write time of the pid file as seen on the latest call. It is overwritten each call and
        ''' compared with lastPidProcessed.
        ''' </summary>
        Private Shared lastMessageProcessed As Date = #1/1/1900#
        ''' <summary>
        ''' Time the pid was last read. The early starting value makes the first call read the file.
        ''' </summary>
        Private Shared lastPidProcessed As Date = #1/1/1900#
        ''' <summary>
        ''' Stays -1 until a pid has been read.
        ''' </summary>
        Private Shared modulePid As Integer = -1

        Private Sub New()
        End Sub

        ''' <summary>
        ''' 	Gets an instance of the IModuleApiGatewayProxy so the application can communicate with the module API gateway
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function GetInstance() As IModuleApiGatewayProxy
            lastMessageProcessed = File.GetLastWriteTimeUtc("\.pid.sys.modules")

            ' The pid is re-read only when the file was written after the previous read, so a new
            ' module process id is picked up without reading the file on every call. Text that is
            ' not numeric makes the CType throw.
            If (lastPidProcessed < lastMessageProcessed) Then
                modulePid = CType(Misc.FileSystem.ReadAllText("\.pid.sys.modules"), Integer)
                lastPidProcessed = Now.ToUniversalTime()
            End If

            If Utility.IsWebEnvironment() Then
                Throw New InvalidOperationException(Resources.Remote.ServiceManager.Message_InvalidOperation)
            End If
            ' For pid 4120 the object name is module_4120.rem on local port 7793.
            Dim connectionString As String = String.Format("tcp://localhost:7793/module_{0}.rem", modulePid)
            ' GetObject only builds a transparent proxy and does not contact the server, so an
            ' unreachable module usually shows up on the first call through the returned object.
            Dim instance As Object = Activator.GetObject(GetType(MarshalByRefObject), connectionString)
            If (instance Is Nothing) Then
                Throw _
                    New Exception(
                        Resources.Remote.ServiceManager.Message_CouldNotConnectFormat(MonitorConfiguration.ThisServer.Name,
                                                                                      MonitorConfiguration.ThisServerId))
            End If
            Return CType(instance, IModuleApiGatewayProxy)
        End Function

    End Class
End Namespace
