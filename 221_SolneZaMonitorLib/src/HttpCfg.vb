' Binds the certificate returned by SecurityManager.GetSolneZaCertificate to an IP server id by
' running external helper processes. BindCertificate first gets the certificate's thumbprint,
' installing the certificate with an external command if it cannot be loaded. Only when a
' thumbprint is obtained does it pass it to AddSslCertificate. AddSslCertificate lists the current
' bindings as JSON through TcaHelper.exe, keeps a matching entry for the id, removes non-matching
' entries for that id, and adds a new binding when none was kept. No state is shared between
' calls; each step relies on process output and exit codes.
Imports System.Diagnostics
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography.X509Certificates

Imports System.Text.RegularExpressions

Imports SolneZa.SDK
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects

Imports SolneZa.Interfaces.Logging

''' <summary>
''' http.cfg configuration
''' </summary>
Friend NotInheritable Class HttpCfg

#Region "BindIp"
    ''' <summary>
    ''' Nothing is bound when no thumbprint could be obtained, and the Boolean result of
    ''' AddSslCertificate is discarded.
    ''' </summary>
    Public Sub BindCertificate(ByVal iPServerId As Integer)
        Dim solneZaCertThumbPrint As String = Nothing
        If GetSolneZaCertificateThumbPrint(solneZaCertThumbPrint) = True Then
            AddSslCertificate(iPServerId, solneZaCertThumbPrint)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when a certificate is available after the optional install step.
    ''' thumbPrint then holds its lowercased thumbprint; otherwise it is left unchanged.
    ''' </summary>
    Private Function GetSolneZaCertificateThumbPrint(ByRef thumbPrint As String) As Boolean
        Dim solnezaKey As System.Security.Cryptography.X509Certificates.X509Certificate2 = SecurityManager.GetSolneZaCertificate()
        If solnezaKey Is Nothing Then
            LogManager.Write("Unable to load SSL certificate for SolneZa.exe on " & Environment.MachineName & ", attempting to install it now...", New Object() {thumbPrint}, LogType.Information)

            Dim installKeyProcess As New Process
            ' The app setting SCPM_USE_OLD_BINDING_SCRIPT, compared case-insensitively to "true",
            ' selects httpcfg.cmd. Any other value, or no value, selects TcaHelper.exe at its
            ' fixed path.
            If Not String.IsNullOrEmpty(Utility.AppSettings("SCPM_USE_OLD_BINDING_SCRIPT")) AndAlso Utility.AppSettings("SCPM_USE_OLD_BINDING_SCRIPT").ToLower() = "true" Then
                installKeyProcess.StartInfo.FileName = "httpcfg.cmd"
                installKeyProcess.StartInfo.Arguments = "addkey " & Environment.MachineName & " ""httpcfg.cfg"""
            Else
                installKeyProcess.StartInfo.FileName = "x:\Program Files (x86)\00SolneZa\TcaHelper.exe"
                installKeyProcess.StartInfo.Arguments = String.Format("httpcfg addkey {0}", Environment.MachineName)
            End If

            installKeyProcess.StartInfo.RedirectStandardOutput = True
            installKeyProcess.StartInfo.UseShellExecute = False
            installKeyProcess.Start()
            ' Standard output is read to the end before WaitForExit so the child cannot stall on a
            ' full pipe. The text is used only in the failure log.
            Dim output As String = installKeyProcess.StandardOutput.ReadToEnd()
            installKeyProcess.WaitForExit()

            ' An exit code of 0 is not trusted alone: the certificate is loaded again, and if it
            ' is still missing an error is logged.
            If installKeyProcess.ExitCode = 0 Then
                LogManager.Write("Successfully installed SSL Certificate!", New Object() {thumbPrint}, LogType.Information)
                solnezaKey = SecurityManager.GetSolneZaCertificate()

                If solnezaKey Is Nothing Then
                    LogManager.WriteError(New Exception("An exception occured during creating the SSL certificate for SolneZa.exe, DC SSL may not function!"), New Object() {thumbPrint})
                Else
                    thumbPrint = solnezaKey.Thumbprint.ToLower()
                End If
            Else
                LogManager.WriteError(New Exception("An exception occured during creating the SSL certificate for SolneZa.exe, DC SSL may not function! " & output), New Object() {thumbPrint})
            End If
            installKeyProcess.Dispose()

        Else
            ' Lowercasing matches the listing, which AddSslCertificate lowercases before
            ' VerifyUncIPPort compares characters exactly.
            thumbPrint = solnezaKey.Thumbprint.ToLower()
        End If

        Return solnezaKey IsNot Nothing
    End Function

    ''' <summary>
    ''' Compares ipPort character by character with the text after the first colon on the second
    ''' line-feed-separated line of ipServerHttpCfg. Lengths must be equal, and at each position a
    ''' '}' in the config text or a '0' in ipPort matches anything. Example: config "12}4" against
    ''' "1254" matches through the '}', and "1234" against "1034" matches through the '0'. A missing
    ''' line or colon throws inside the Try and gives False, as does a length mismatch.
    ''' </summary>
    Private Shared Function VerifyUncIPPort(ByVal ipPort As String, ByVal ipServerHttpCfg As String) As Boolean
        Dim httpCfgIpPort, ipServerIpPort As Char(), len As Integer
        Dim isMatch As Boolean

        Try
            httpCfgIpPort = ipServerHttpCfg.Split(CChar(vbLf))(1).Split(":"c)(1).Trim().ToCharArray()
            ipServerIpPort = ipPort.ToCharArray()
            isMatch = True

            If httpCfgIpPort.Length = ipPort.Length Then
                For len = 0 To httpCfgIpPort.Length - 1 Step 1
                    If Not httpCfgIpPort(len) = ipServerIpPort(len) And Not httpCfgIpPort(len) = "}" And Not ipServerIpPort(len) = "0" Then
                        isMatch = False
                        Exit For
                    End If
                Next len

                Return isMatch
            End If
        Catch
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Bind Ip
    ''' </summary>
    ''' <param name="iPServerId">The IP Server Id</param>
    ''' <returns>True or False representing if the process was successful or not</returns>
    Public Function AddSslCertificate(ByVal iPServerId As Integer, ByVal thumbPrint As String) As Boolean
        Dim blnBind As Boolean = False
        Dim ln, sTmp, output As String

        Dim httpCfgList As New Process
        httpCfgList.StartInfo.FileName = "TcaHelper.exe"
        httpCfgList.StartInfo.Arguments = "httpcfg list --json"
        httpCfgList.StartInfo.CreateNoWindow = True
        httpCfgList.StartInfo.RedirectStandardOutput = True
        httpCfgList.StartInfo.UseShellExecute = False
        ' This list run is never waited on; its output is read to the end before the same object
        ' is started again.
        httpCfgList.Start()

        sTmp = httpCfgList.StandardOutput.ReadToEnd.ToLower()
        ' Flattens the JSON into tokens: the lowercased {"certificatethumbprint":" prefix is
        ' dropped and every double quote becomes a line feed, so keys and values fall on separate
        ' lines.
        sTmp = sTmp.Replace("{""certificatethumbprint"":""", String.Empty).Replace("""", vbLf)

        ' RemoveEmptyEntries drops the empty pieces that adjacent quotes would otherwise produce.
        Dim li As String() = sTmp.Split(vbLf.ToCharArray(), StringSplitOptions.RemoveEmptyEntries)

        For Each l As String In li
            If Not l.Trim() = String.Empty Then
                ln = l
                l = l.Replace("}", String.Empty)

                Dim options As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Multiline
                ' Requires "ipserverid <id>" followed only by non-digits to a line end, so id 12
                ' does not match a token with ipserverid 123. A token without the id is neither
                ' kept nor removed.
                Dim ofThisServer As Boolean = Regex.IsMatch(ln, String.Format("^.*ipserverid ({0})[^0-9]*$", iPServerId), options)
                If ofThisServer Then
                    ' A token is accepted when VerifyUncIPPort matches or when the thumbprint,
                    ' used as a case-insensitive regex pattern, occurs anywhere in it. Acceptance
                    ' ends the loop, so later tokens are neither checked nor removed.
                    If VerifyUncIPPort(thumbPrint, ln) OrElse Regex.IsMatch(ln, String.Format("{0}", thumbPrint), options) Then
                        blnBind = True
                        Exit For
                    End If
                End If

                ' A token of this id that failed the check above is removed. The same Process
                ' object is reused with new arguments.
                If ofThisServer Then
                    ' The argument is the token with its "}" characters and "-ipport " text
                    ' removed.
                    httpCfgList.StartInfo.Arguments = "httpcfg remove " & l.Split(CChar(vbLf))(0).Replace("-ipport ", "")
                    httpCfgList.Start()
                    httpCfgList.WaitForExit()
                End If
            End If
        Next

        ' This also runs when the listing was empty or named no entry for this id.
        If Not blnBind Then
            LogManager.Write(String.Format("Binding IP Server {0}", iPServerId), New Object() {iPServerId, thumbPrint}, LogType.Information)
            LogManager.Write(String.Format("Binding IP Server {0}", iPServerId), New Object() {iPServerId, thumbPrint}, LogType.Console)

            ' The add command receives the id, then a double quote directly followed by the
            ' thumbprint.
            httpCfgList.StartInfo.Arguments = "httpcfg add " & iPServerId & " " & """" & thumbPrint
            httpCfgList.Start()

            output = httpCfgList.StandardOutput.ReadToEnd()
            httpCfgList.WaitForExit()

            If httpCfgList.ExitCode = 0 Then
                LogManager.Write("Successfully bound IP!", New Object() {iPServerId, thumbPrint}, LogType.Information)
                LogManager.Write("Successfully bound IP!", New Object() {iPServerId, thumbPrint}, LogType.Console)
                blnBind = True
            Else
                ' A failed add whose output contains SingleOrDefault is not logged, but the method
                ' still returns False.
                If output.IndexOf("SingleOrDefault") = -1 Then
                    LogManager.WriteError(New Exception("Could not bind IP Server SSL cert becuase: " & output), New Object() {iPServerId, thumbPrint})
                End If
            End If
        End If

        httpCfgList.Dispose()
        Return blnBind
    End Function
#End Region

End Class
