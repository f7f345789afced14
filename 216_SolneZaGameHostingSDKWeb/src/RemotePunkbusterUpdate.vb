' Builds a one-time link to a remote server page that performs a PunkBuster update for one
' service. The constructor records the service, title, colours, the caller's user name and the
' reported IP in an XmlField. GetUrl stores that field on the server under a new GUID and returns
' a direct, direct-file-transfer or local proxy link to it. PunkbusterHandler reads PageTitle back
' to label the tab it opens.
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Database

Public Class RemotePunkbusterUpdate
    Private _db As New XmlField
    Private _server As Server

    Public Sub New(server As Server, serviceId As Integer, pageTitle As String)
        Me.New(server, serviceId, pageTitle, "Red", "Green")
    End Sub
    Public Sub New(server As Server, serviceId As Integer, pageTitle As String, backgroundColor As String, textColor As String)
        _server = server
        _db.SetValue("ServiceId", serviceId)
        _db.SetValue("PageTitle", pageTitle)

        Dim remoteIp = SolneZa.SDK.Utility.GetWebClientIp()

        Dim currentUser As User = Session.GetCurrentUser
        ' Admins, sub-admins and holders of ViewRemoteAdminIps are reported as localhost; everyone
        ' else is reported by their client IP.
        If currentUser.UserType = UserType.Admin OrElse currentUser.UserType = UserType.SubAdmin OrElse SolneZa.SDK.Security.SecurityManager.UserHasPermission(currentUser, "SpecialPermissions", SolneZa.SDK.Security.SpecialPermissionType.ViewRemoteAdminIps) Then remoteIp = "localhost"

        _db.SetValue("UserName", currentUser.UserName)
        _db.SetValue("RemoteIpAddress", remoteIp)
        _db.SetValue("backgroundColor", backgroundColor)
        _db.SetValue("textColor", textColor)
    End Sub

    Public ReadOnly Property ServiceId As Integer
        Get
            Return CInt(_db.GetValue("ServiceId"))
        End Get
    End Property

    Public ReadOnly Property PageTitle As String
        Get
            Return CStr(_db.GetValue("PageTitle"))
        End Get
    End Property

    Public Overloads Function GetUrl() As String

        Dim URL As String = ""
        Dim pointId As String = Guid.NewGuid.ToString
        Dim TCACookie As String
        ' With SecurePort 0 the first test fails, so the link is http on StandardPort unless
        ' direct transfer applies.
        Dim isSSLServer As Boolean = _server.SecurePort > 0 AndAlso Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DOTNET_HTTPS_PORT")) AndAlso Environment.GetEnvironmentVariable("DOTNET_HTTPS_PORT").Equals("true", StringComparison.InvariantCultureIgnoreCase)
        Dim isSSLServerHeader As Boolean = False
        Dim useDirectFileTransfer As Boolean
        Dim hostname As String = SolneZa.SDK.Misc.Server.GetIpHostname(_server.ServerId, _server.PrimaryIp)

        If System.Web.HttpContext.Current IsNot Nothing Then
            isSSLServerHeader = System.Web.HttpContext.Current.Request.IsSecureConnection
        End If

        ' Direct transfer is granted only for an HTTPS browser request, with a secure port, on a
        ' server that supports and allows it and names a transfer host.
        useDirectFileTransfer = (isSSLServerHeader) And (_server.SecurePort > 0) And _server.SupportsDirectFileTransfer And _server.AllowDirectFileTransfer And (Not String.IsNullOrEmpty(_server.DirectFileTransferHostname))
        If useDirectFileTransfer Then
            hostname = _server.DirectFileTransferHostname
            isSSLServer = True
        End If

        URL = String.Format("http{0}://{1}:{2}/{3}/{4}.aspx", IIf(isSSLServer, "s", ""), hostname, IIf(isSSLServer, _server.SecurePort, _server.StandardPort), _server.MonitorVirtualDirectory, pointId)

        ' Not binds tighter than And, so the first case reads: browser on HTTPS, link on HTTP and
        ' no direct transfer; the second is CloudFlare flexible SSL without direct transfer.
        If (isSSLServerHeader And Not isSSLServer And Not useDirectFileTransfer) OrElse ((SolneZa.SDK.Utility.IsCloudFlareFlexibleSsl) And (Not useDirectFileTransfer)) Then

            URL = String.Format("{0}/~PageProxy.axd?Point={1}", SolneZa.SDK.Utility.GetUrlForServerToServerCommunication(_server.ServerId), pointId)

            TCACookie = "TCACookie" & pointId

            ' The cache maps TCACookie plus the point id to the server-side proxy URL, so the
            ' browser only ever sees the key.
            SolneZa.SDK.Cache.StorePageParameter(TCACookie, URL)


            If SolneZa.SDK.Web.Utility.Page Is Nothing Then
                URL = System.Web.VirtualPathUtility.ToAbsolute(String.Format("~/api/Proxy?Point={0}", TCACookie))
            Else
                URL = SolneZa.SDK.Web.Utility.Page.ResolveClientUrl(String.Format("~/ui/CustomScriptProxy?Point={0}", TCACookie))
            End If
        End If


        ' Each call stores a fresh payload under a new GUID, so each returned link has its own
        ' copy.
        _server.ServerUtilitiesService.StorePageParameter(pointId, _db.ToString)

        Return URL
    End Function


End Class
