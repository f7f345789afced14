' Binds the certificate at a file path to an IP server id on Linux by driving the linuxfileproxy
' tool under TCA_BIN_PATH. ApplyConfiguration first runs CanReadHttpCfg, which may fetch the
' per-server files through a shell script. It then resolves the config and certificate paths from
' environment variables or per-id defaults. It calls BindIpInternal for the main id and,
' optionally, for a second data-port id taken from TCA_DATAPORT_IPS. BindIpInternal sets file
' owners and queries the existing bindings. It stops early if the id is already bound to this
' certificate's thumbprint, removes a binding with another thumbprint, and then adds a new one,
' wrapping each tool call in sudo when another account is required.
Imports System.Diagnostics
Imports System.IO
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Principal
Imports System.Text.RegularExpressions


Imports Microsoft.Win32

Imports SolneZa.SDK
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects

Imports SolneZa.Interfaces.Logging

''' <summary>
''' http.cfg configuration
''' </summary>
Friend NotInheritable Class LinuxHttpCfg

#Region "BindIp"
    ''' <summary>
    ''' Both bindings use the same filePath and certPath and differ only in id and account. Their
    ''' Boolean results are ignored.
    ''' </summary>
    Public Sub ApplyConfiguration(iPServerId As Integer)
        If CanReadHttpCfg(iPServerId) = False Then
            Return
        End If

        Const defaultPath As String = "/opt/00solneza/http.cfg.{0}"
        Const defaultCertPath As String = "/opt/00solneza/{0}.crt"

        Dim filePath As String

        ' TCA_VHOSTS_PATH replaces the per-server default. For id 12 the default is
        ' /opt/00solneza/http.cfg.12.
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("TCA_VHOSTS_PATH")) Then
            filePath = String.Format(defaultPath, iPServerId)
        Else
            filePath = Environment.GetEnvironmentVariable("TCA_VHOSTS_PATH")
        End If

        Dim certPath As String

        ' TCA_CERT_PATH likewise replaces the default /opt/00solneza/{id}.crt.
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("TCA_CERT_PATH")) Then
            certPath = String.Format(defaultCertPath, iPServerId)
        Else
            certPath = Environment.GetEnvironmentVariable("TCA_CERT_PATH")
        End If

        ' The main binding passes the current account, so BindIpInternal runs its tool calls for
        ' it without sudo.
        BindIpInternal(iPServerId, filePath, certPath, WindowsIdentity.GetCurrent().Name)

        ' Adjust forwarded data port
        If Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("TCA_DATAPORT_IPS")) Then
            ' CInt throws on a non-numeric value, and ids of zero or below skip the data-port
            ' binding.
            Dim iPServerId2 As Integer = CInt(Environment.GetEnvironmentVariable("TCA_DATAPORT_IPS"))

            If iPServerId2 > 0 Then
                Dim disableDataPortForward As Boolean = False

                If Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("TCA_DATAPORT_DISABLE_FORWARD")) Then
                    ' CBool accepts strings such as "True", "False" or numbers, and throws on
                    ' anything else.
                    disableDataPortForward = CBool(Environment.GetEnvironmentVariable("TCA_DATAPORT_DISABLE_FORWARD"))
                End If

                If disableDataPortForward = False Then
                    ' TCA_DATAPORT_MANAGER_ACCOUNT, when set, names the account the data-port tool
                    ' calls run as; otherwise the current account is used.
                    BindIpInternal(iPServerId2, filePath, certPath, If(String.IsNullOrEmpty(Environment.GetEnvironmentVariable("TCA_DATAPORT_MANAGER_ACCOUNT")), WindowsIdentity.GetCurrent().Name, Environment.GetEnvironmentVariable("TCA_DATAPORT_MANAGER_ACCOUNT")))
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Id 0 needs nothing fetched. For other ids, if either the default http.cfg.{id} or {id}.crt
    ''' under /opt/00solneza is missing, linuxfileproxy.sh runs with the host name and id. Its
    ''' output and exit code are discarded, and True is returned either way. Only the default paths
    ''' are checked, even when ApplyConfiguration later uses paths from environment variables.
    ''' </summary>
    Private Function CanReadHttpCfg(ByVal iPServerId As Integer) As Boolean
        ' Do not run for dataport

        Const defaultPath As String = "/opt/00solneza/http.cfg.{0}"
        Const defaultCertPath As String = "/opt/00solneza/{0}.crt"

        If iPServerId = 0 Then
            Return True
        End If

        ' And evaluates both File.Exists calls; the script is skipped only when both files exist.
        If IO.File.Exists(String.Format(defaultPath, iPServerId)) And IO.File.Exists(String.Format(defaultCertPath, iPServerId)) Then
            Return True
        End If

        Using solnezacommand As Process = New Process
            solnezacommand.StartInfo.FileName = "/bin/bash"
            solnezacommand.StartInfo.Arguments = $"/opt/00solneza/linuxfileproxy.sh --hostname {Environment.MachineName} --iPServerId {iPServerId}"
            solnezacommand.StartInfo.CreateNoWindow = True
            solnezacommand.StartInfo.RedirectStandardOutput = True
            solnezacommand.StartInfo.UseShellExecute = False
            solnezacommand.Start()
            ' Output is drained before WaitForExit so the script cannot block on a full pipe.
            solnezacommand.StandardOutput.ReadToEnd()
            solnezacommand.WaitForExit()
            solnezacommand.Close()
            solnezacommand.Dispose()
            Return True
        End Using

    End Function

    ''' <summary>
    ''' Bind Ip
    ''' </summary>
    ''' <param name="iPServerId">The IP Server Id</param>
    ''' <returns>True or False representing if the process was successful or not</returns>
    Private Function BindIpInternal(ByVal iPServerId As Integer, ByVal filePath As String, ByVal certPath As String, ByVal transferUserAccount As String) As Boolean
        'Try to set File Permission 
        SolneZa.SDK.Misc.Linux.SetFileOwnerAutoDetect(certPath)
        SolneZa.SDK.Misc.Linux.SetFileOwnerAutoDetect(filePath)

        'We don't add data binding for dataport.
        If iPServerId = 0 Then
            ' Ownership is set before this return, so id 0 still gets its files' owners adjusted.
            Return True
        End If

        Dim isBindedWithSameThumbprint, isBindedWithDifferentThumbprint As Boolean

        ' The thumbprint compared against current bindings comes from the certificate loaded from
        ' certPath.
        Dim solnezaKey As New X509Certificate2(File.ReadAllBytes(certPath))

        isBindedWithSameThumbprint = False
        isBindedWithDifferentThumbprint = False

        'BindIP only runs on linux
        Dim nginxfaster As String = Environment.GetEnvironmentVariable("TCA_BIN_PATH").TrimEnd(CChar("/"))
        ' Trailing slashes are trimmed from TCA_BIN_PATH before Path.Combine. The variable must be
        ' set, since a missing one yields Nothing and the TrimEnd call throws.
        Dim queryHttpCfgInfo As New Process

        Try
            queryHttpCfgInfo.StartInfo.FileName = System.IO.Path.Combine(nginxfaster, "linuxfileproxy")
            queryHttpCfgInfo.StartInfo.Arguments = $"--hostname {System.Net.Dns.GetHostName()} --binddefault"

            If Not WindowsIdentity.GetCurrent().Name = transferUserAccount Then
                ' For another account the call becomes "sudo -u <account> <tool> <args>", with
                ' HOME set to that account's home. The remove and bind calls repeat the same
                ' wrapping.
                queryHttpCfgInfo.StartInfo.Arguments = String.Format("-u {0} {1} {2} ", transferUserAccount, queryHttpCfgInfo.StartInfo.FileName, queryHttpCfgInfo.StartInfo.Arguments)
                queryHttpCfgInfo.StartInfo.FileName = "sudo"
                queryHttpCfgInfo.StartInfo.EnvironmentVariables("HOME") = Linux.GetUserHome(transferUserAccount)
            End If

            queryHttpCfgInfo.StartInfo.CreateNoWindow = True
            queryHttpCfgInfo.StartInfo.RedirectStandardOutput = True
            queryHttpCfgInfo.StartInfo.UseShellExecute = False

            queryHttpCfgInfo.Start()
            ' Lowercasing lets the lowercase "ipserverid" pattern below match; the thumbprint
            ' search ignores case anyway.
            Dim httpCfgoutput As String = queryHttpCfgInfo.StandardOutput.ReadToEnd().ToLower()
            queryHttpCfgInfo.WaitForExit()

            'Check if IPserverId with thumbprint has been binded.
            Dim catStream As StringReader = New StringReader(httpCfgoutput)

            Dim lineCat As String = Nothing
            Try
                While True
                    lineCat = catStream.ReadLine()
                    If Not String.IsNullOrEmpty(lineCat) Then

                        ' The negative lookahead stops id 12 from matching a line for ipserverid
                        ' 123. Only the first matching line decides, because the loop exits after
                        ' it either way.
                        If Regex.IsMatch(lineCat, String.Format("ipserverid {0}(?!\d)", iPServerId)) Then

                            ' A line for this id that lacks the certificate's thumbprint marks a
                            ' stale binding to remove.
                            If lineCat.IndexOf(solnezaKey.Thumbprint, StringComparison.InvariantCultureIgnoreCase) = -1 Then
                                isBindedWithDifferentThumbprint = True
                            Else
                                'Already with correct thumbprint. exit.
                                isBindedWithSameThumbprint = True
                            End If

                            Exit While
                        End If
                    End If

                    ' ReadLine returns Nothing at the end of the output, which ends the loop when
                    ' no line names the id.
                    If lineCat Is Nothing Then

                        Exit While
                    End If
                End While
            Finally
                If catStream IsNot Nothing Then
                    DirectCast(catStream, IDisposable).Dispose()
                End If
            End Try

        Finally
            DirectCast(queryHttpCfgInfo, IDisposable).Dispose()
        End Try

        If isBindedWithSameThumbprint Then
            Return True
        End If

        If isBindedWithDifferentThumbprint Then
            ' The removal's output and exit code are ignored, and the bind below runs regardless.
            Using remove As Process = New Process
                remove.StartInfo.FileName = System.IO.Path.Combine(nginxfaster, "linuxfileproxy")
                remove.StartInfo.Arguments = $"--hostname {System.Net.Dns.GetHostName()} --removeipserver {iPServerId}"

                If Not WindowsIdentity.GetCurrent().Name = transferUserAccount Then
                    remove.StartInfo.Arguments = String.Format("-u {0} {1} {2} ", transferUserAccount, remove.StartInfo.FileName, remove.StartInfo.Arguments)
                    remove.StartInfo.FileName = "sudo"
                    remove.StartInfo.EnvironmentVariables("HOME") = Linux.GetUserHome(transferUserAccount)
                End If

                remove.StartInfo.CreateNoWindow = True
                remove.StartInfo.RedirectStandardOutput = True
                remove.StartInfo.UseShellExecute = False

                remove.Start()
                remove.StandardOutput.ReadToEnd().ToLower()
                remove.WaitForExit()
            End Using
        End If

        ' Reached when no binding for the id exists, and also after removing one with another
        ' thumbprint.
        LogManager.Write(String.Format("Binding IP Server {0}", iPServerId), New Object() {iPServerId}, LogType.Information)

        'Proxy to TCAHelper on Linux.
        Using bind As Process = New Process
            bind.StartInfo.FileName = System.IO.Path.Combine(nginxfaster, "linuxfileproxy")
            ' Passes the id together with the certificate and config paths resolved in
            ' ApplyConfiguration.
            bind.StartInfo.Arguments = $"--hostname {System.Net.Dns.GetHostName()} --ipserverid {iPServerId} --certpath {certPath} --filepath {filePath}"

            If Not WindowsIdentity.GetCurrent().Name = transferUserAccount Then
                bind.StartInfo.Arguments = String.Format("-u {0} {1} {2} ", transferUserAccount, bind.StartInfo.FileName, bind.StartInfo.Arguments)
                bind.StartInfo.FileName = "sudo"
                bind.StartInfo.EnvironmentVariables("HOME") = Linux.GetUserHome(transferUserAccount)
            End If

            bind.StartInfo.CreateNoWindow = True
            bind.StartInfo.RedirectStandardOutput = True
            bind.StartInfo.RedirectStandardError = True
            bind.StartInfo.UseShellExecute = False

            bind.Start()
            ' Standard error is read asynchronously while standard output is read synchronously,
            ' so neither pipe can fill and block the child. errTask.Result then waits for the
            ' error text.
            Dim errTask As System.Threading.Tasks.Task(Of String) = bind.StandardError.ReadToEndAsync()
            bind.StandardOutput.ReadToEnd()
            Dim err As String = errTask.Result
            bind.WaitForExit()

            If bind.ExitCode = 0 Then
                LogManager.Write("Successfully bound IP!", New Object() {iPServerId}, LogType.Information)
                Return True
            Else
                ' The logged message includes the full argument string, with the sudo prefix when
                ' one was added.
                LogManager.WriteError(New Exception(String.Format("Failed binding  {0}  Err:{1}", bind.StartInfo.Arguments, err)), New Object() {iPServerId})
            End If
        End Using

        Return False
    End Function


#End Region

End Class
