Imports System.Net
Imports SolneZa.SDK.Language
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects

Namespace Remote.WebServices
    ''' <summary>
    ''' Shared helpers that point SOAP client proxies at a monitored server and tune their HTTP
    ''' traffic. Configure sets the URL, credentials and user agent once per proxy, while
    ''' ConfigureWebRequest runs for every request through the proxies' GetWebRequest overrides.
    ''' </summary>
    Public Class WebServiceManager
        ''' <summary>
        ''' The constructor is private because every member is Shared.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Set to True once this class installs its own certificate validation callback, so later
        ''' calls to ConfigureCertificatePolicy leave the callback alone.
        ''' </summary>
        Private Shared _defaultCertValCallback As Boolean = False

        ''' <summary>
        ''' Same as passing offline = False, so the request host is looked up as a known server.
        ''' </summary>
        Public Shared Sub ConfigureWebRequest(webRequest As HttpWebRequest)
            ConfigureWebRequest(webRequest, False)
        End Sub

        ''' <summary>
        ''' Keep-alive starts from the WebRequestKeepAlive app setting. When not offline, a cached
        ''' server matching the host with its own KeepAlive value overrides that setting. If the
        ''' result is empty, the request's default keep-alive is kept.
        ''' </summary>
        Public Shared Sub ConfigureWebRequest(webRequest As HttpWebRequest, offline As Boolean)
            Dim keepAliveStr As String = Utility.AppSettings("WebRequestKeepAlive")

            If offline = False Then
                ' A result of 0 or less means the host matched no server, and the global setting
                ' stands.
                Dim serverId As Integer = SolneZa.SDK.Misc.Server.GetServerIdFromIp(webRequest.RequestUri.Host)

                If (serverId > 0) Then
                    Dim cachedServer As SolneZa.SDK.Objects.Server = SolneZa.SDK.Objects.Server.GetServerFromCache(serverId)
                    If (cachedServer IsNot Nothing AndAlso cachedServer.KeepAlive <> KeepAlive.UseGlobal) Then
                        ' Enabled becomes "True" and any other non-UseGlobal value becomes
                        ' "False", so CBool below reads it back as a Boolean.
                        keepAliveStr = (cachedServer.KeepAlive = KeepAlive.Enabled).ToString()
                    End If
                End If
            End If

            If (String.IsNullOrEmpty(keepAliveStr) = False) Then
                ' CBool throws if the app setting holds text that is neither a Boolean nor a
                ' number.
                webRequest.KeepAlive = CBool(keepAliveStr)
            End If

            ' 3,600,000 ms is one hour for the whole request, and 60,000 ms caps each stream read
            ' or write at one minute.
            webRequest.Timeout = 3600000
            webRequest.ReadWriteTimeout = 60000
        End Sub

        ''' <summary>
        ''' If the cache lookup yields Nothing for this id, the overload below throws
        ''' ArgumentNullException.
        ''' </summary>
        Public Shared Sub Configure(serverId As Integer, webService As System.Web.Services.Protocols.SoapHttpClientProtocol)
            Configure(SolneZa.SDK.Objects.Server.GetServerFromCache(serverId), webService)
        End Sub

        ''' <summary>
        ''' Rewrites the proxy URL's host, scheme, port, path and query for the given server, then
        ''' sets the user agent, credentials and timeout. Every URL part that is not replaced comes
        ''' from the existing Url, so that Url must already be a valid absolute URI.
        ''' </summary>
        Public Shared Sub Configure(server As SolneZa.SDK.Objects.Server, webService As System.Web.Services.Protocols.SoapHttpClientProtocol)
            If (server Is Nothing) Then Throw New ArgumentNullException("server")
            ' Runs first so the TLS and certificate settings are in place before the proxy makes
            ' any call.
            ConfigureCertificatePolicy()

            Dim serverUri As New System.UriBuilder(webService.Url)

            ' The firewall address wins when it is set, otherwise the primary IP is used. Later
            ' branches may replace it with localhost, the primary IP or a private-network IP.
            Dim serverName As String = IIf(String.IsNullOrEmpty(server.FirewallIp), server.PrimaryIp, server.FirewallIp)

            ' The defaults are HTTPS on the secure port, which the rules below may override.
            Dim port As Integer = server.SecurePort
            Dim virtDir As String = server.MonitorVirtualDirectory
            Dim protocol As String = Uri.UriSchemeHttps
            Dim thisServer As Boolean = False
            ' When the target is this machine, or the real host of a virtual server running here,
            ' the proxy uses plain HTTP on the standard port. It uses localhost if the server
            ' binds all IPs.
            If (MonitorConfiguration.ThisServerId = server.ServerId) OrElse (server.IsVirtual = True And MonitorConfiguration.ThisServerId = server.RealServerId) Then
                If server.BindAllIps Then
                    serverName = "localhost"
                Else
                    serverName = server.PrimaryIp
                End If
                protocol = Uri.UriSchemeHttp
                port = server.StandardPort
                thisServer = True
            ElseIf (String.IsNullOrEmpty(Utility.AppSettings.Get("WebServiceForcedServerId")) = False) AndAlso (Utility.AppSettings.Get("WebServiceForcedServerId") = CStr(server.ServerId)) Then
                If server.BindAllIps Then
                    serverName = "localhost"
                Else
                    serverName = server.PrimaryIp
                End If
                protocol = Uri.UriSchemeHttp
                port = server.StandardPort
                thisServer = True
            ElseIf (server.IsVirtual = True) AndAlso (String.IsNullOrEmpty(Utility.AppSettings.Get("WebServiceForcedServerId")) = False) AndAlso (Utility.AppSettings.Get("WebServiceForcedServerId") = CStr(server.RealServerId)) Then
                If server.BindAllIps Then
                    serverName = "localhost"
                Else
                    serverName = server.PrimaryIp
                End If
                protocol = Uri.UriSchemeHttp
                port = server.StandardPort
                thisServer = True
            ElseIf (server.SecurePort = 0) OrElse (Utility.AppSettings.Get("WebServiceTryStandardFirst") IsNot Nothing AndAlso Utility.AppSettings.Get("WebServiceTryStandardFirst").ToLower() = "true") Then
                protocol = Uri.UriSchemeHttp
                port = server.StandardPort
            ElseIf (server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux) Then
                protocol = Uri.UriSchemeHttps
                port = server.SecurePort
            End If

            ' Because this runs after the branch chain, it also overrides the Linux branch. For
            ' example, with SecurePort 443, StandardPort 80 and the setting "true", the result is
            ' http on port 80.
            If (String.IsNullOrEmpty(Utility.AppSettings("WebServiceTryStandardFirst")) = False _
                AndAlso Utility.AppSettings("WebServiceTryStandardFirst").ToLower() = "true") Then
                port = server.StandardPort
                protocol = Uri.UriSchemeHttp
            End If

            ' This final rule forces HTTPS when only a secure port exists, even if earlier rules
            ' chose HTTP. For example, StandardPort 0 and SecurePort 8443 give https on port 8443.
            If (server.StandardPort = 0 And server.SecurePort > 0) Then
                port = server.SecurePort
                protocol = Uri.UriSchemeHttps
            End If

            Dim forwardingWS As Boolean = False

            ' For a remote server on a private network, the proxy switches to its private IP when
            ' this process is on the same network.
            If (server.PrivateNetworkId > 0) AndAlso (String.IsNullOrEmpty(server.PrivateNetworkIp) = False) AndAlso (thisServer = False) Then
                Dim thisServerObj As SolneZa.SDK.Objects.Server = Nothing
                ' Identifies this process's own server from ThisServerId, or else from the forced
                ' id.
                If (MonitorConfiguration.ThisServerId > 0) Then
                    thisServerObj = SolneZa.SDK.Objects.Server.GetServerFromCache(MonitorConfiguration.ThisServerId)
                ElseIf (String.IsNullOrEmpty(Utility.AppSettings.Get("WebServiceForcedServerId")) = False) Then
                    ' This implicit string-to-Integer conversion throws if the setting is not
                    ' numeric.
                    Dim FBServerId As Integer = Utility.AppSettings.Get("WebServiceForcedServerId")
                    If FBServerId > 0 Then
                        thisServerObj = SolneZa.SDK.Objects.Server.GetServerFromCache(FBServerId)
                    Else
                        ' A forced id of 0 or less marks a forwarding process with no server
                        ' record. A new blank Server represents it, and its network id can come
                        ' from WebServiceForceNetworkId.
                        thisServerObj = New SolneZa.SDK.Objects.Server()
                        forwardingWS = True
                        If String.IsNullOrEmpty(Utility.AppSettings.Get("WebServiceForceNetworkId")) = False Then thisServerObj.PrivateNetworkId = Utility.AppSettings.Get("WebServiceForceNetworkId")
                    End If
                End If


                If (thisServerObj IsNot Nothing) Then
                    ' A forwarding process needs only a matching network id, while a real server
                    ' also needs a non-zero network id and its own private IP. For example, if
                    ' both are on network 3, server.PrivateNetworkIp is used.
                    If ((thisServerObj.PrivateNetworkId <> 0 AndAlso String.IsNullOrEmpty(thisServerObj.PrivateNetworkIp) = False) OrElse forwardingWS) AndAlso thisServerObj.PrivateNetworkId = server.PrivateNetworkId Then
                        serverName = server.PrivateNetworkIp
                    End If
                End If
            End If

            serverUri.Host = serverName
            serverUri.Scheme = protocol
            serverUri.Port = port
            ' Every "/SolneZa" in the path is replaced by the server's virtual directory.
            serverUri.Path = serverUri.Path.Replace("/SolneZa", virtDir)
            ' In a web UI the selected language is forwarded. Inside a web service, the incoming
            ' lang query value is passed on instead.
            If (Utility.IsWebEnvironment()) Then
                serverUri.Query = String.Format("?lang={0}", SDK.Objects.Language.GetSelectedLanguage().ToString())
            ElseIf (Utility.IsWebServiceEnvironment() AndAlso System.Web.HttpContext.Current.Request.QueryString("lang") IsNot Nothing) Then
                serverUri.Query = String.Format("?lang={0}", System.Web.HttpContext.Current.Request.QueryString("lang"))
            End If

            ' Linux servers also get auth=basic in the query.
            If (server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux) Then
                If (String.IsNullOrEmpty(serverUri.Query) = False) Then
                    ' The leading "?" returned by the Query getter is trimmed before appending, so
                    ' "?lang=en" becomes "lang=en&auth=basic".
                    serverUri.Query = serverUri.Query.TrimStart("?") + "&auth=basic"
                Else
                    serverUri.Query = "auth=basic"
                End If
            End If

            webService.Url = serverUri.Uri.ToString()

            ' The user agent carries the runtime ("Linux" under Mono, else "MS"), the CLR and OS
            ' versions, the app version, and the server id only for virtual servers (0 otherwise).
            webService.UserAgent = String.Format("SolneZa Monitor ({0}.NET CLR {1}; {2}; AppVersion: {3}; ServerId: {4}; SDK v2)", IIf(Utility.IsMonoEnvironment(), "Linux", "MS"), Environment.Version.ToString(), Environment.OSVersion.VersionString, Utility.GetSolneZaVersion(), IIf(server.IsVirtual, server.ServerId, 0))
            webService.Credentials = New NetworkCredential(server.MonitorLogin, server.MonitorPassword)
            ' With PreAuthenticate set, the Authorization header is sent on later requests without
            ' waiting for a 401 challenge.
            webService.PreAuthenticate = True
            ' Matches the one-hour per-request timeout set in ConfigureWebRequest.
            webService.Timeout = 3600000
        End Sub

        ''' <summary>
        ''' These ServicePointManager settings are process-wide and affect every HTTP connection in
        ''' the AppDomain, not only these proxies.
        ''' </summary>
        Public Shared Sub ConfigureCertificatePolicy()
            Try
                ' Tries TLS 1.0 through 1.2 together and falls back to fewer protocols if the
                ' runtime rejects the newer enum values.
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
            Catch
                Try
                    ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11
                Catch
                    ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls
                End Try
            End Try

            ' Removes the per-host connection cap and turns off the Expect: 100-continue handshake
            ' on POSTs.
            ServicePointManager.DefaultConnectionLimit = Integer.MaxValue
            ServicePointManager.Expect100Continue = False

            ' CertificateValidation.RemoteCertificateValidation is installed only if no callback
            ' is set yet, so a callback registered elsewhere is kept. The flag then skips this
            ' check on later calls.
            If _defaultCertValCallback = False Then
                If (ServicePointManager.ServerCertificateValidationCallback Is Nothing) Then
                    ServicePointManager.ServerCertificateValidationCallback = AddressOf CertificateValidation.RemoteCertificateValidation
                    _defaultCertValCallback = True
                End If
            End If
        End Sub

    End Class
End Namespace
