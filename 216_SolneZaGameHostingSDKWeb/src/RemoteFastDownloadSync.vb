' Builds a one-time link to a remote server page for fast-download sync of one service. The
' constructor stores only the service id, title and colours in an XmlField. GetUrl stores that
' field on the server under a new GUID and links to it in one of three ways: directly, through a
' direct-file-transfer host, or through a local proxy.
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Database

Public Class RemoteFastDownloadSync
    Private _db As New XmlField
    Private _server As Server

    Public Sub New(server As Server, serviceId As Integer, pageTitle As String)
        ' The default colours are a Red background and Green text.
        Me.New(server, serviceId, pageTitle, "Red", "Green")
    End Sub
    Public Sub New(server As Server, serviceId As Integer, pageTitle As String, backgroundColor As String, textColor As String)
        _server = server
        _db.SetValue("ServiceId", serviceId)
        _db.SetValue("PageTitle", pageTitle)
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
        Dim isSSLServer As Boolean = _server.SecurePort > 0 AndAlso Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DOTNET_HTTPS_PORT")) AndAlso Environment.GetEnvironmentVariable("DOTNET_HTTPS_PORT").Equals("true", StringComparison.InvariantCultureIgnoreCase)
        Dim isSSLServerHeader As Boolean = False
        Dim useDirectFileTransfer As Boolean
        Dim hostname As String = SolneZa.SDK.Misc.Server.GetIpHostname(_server.ServerId, _server.PrimaryIp)

        If System.Web.HttpContext.Current IsNot Nothing Then
            isSSLServerHeader = System.Web.HttpContext.Current.Request.IsSecureConnection
        End If


        ' Direct transfer needs all of these: an HTTPS browser request, a secure port, server
        ' support, server permission and a non-empty host name. It then swaps the host and forces
        ' HTTPS on SecurePort, whatever DOTNET_HTTPS_PORT says.
        useDirectFileTransfer = (isSSLServerHeader) And (_server.SecurePort > 0) And _server.SupportsDirectFileTransfer And _server.AllowDirectFileTransfer And (Not String.IsNullOrEmpty(_server.DirectFileTransferHostname))
        If useDirectFileTransfer Then
            hostname = _server.DirectFileTransferHostname
            isSSLServer = True
        End If

        URL = String.Format("http{0}://{1}:{2}/{3}/{4}.aspx", IIf(isSSLServer, "s", ""), hostname, IIf(isSSLServer, _server.SecurePort, _server.StandardPort), _server.MonitorVirtualDirectory, pointId)

        ' Direct transfer always rules out the proxy. Otherwise the proxy covers an HTTPS browser
        ' request facing a plain-HTTP link, or IsCloudFlareFlexibleSsl.
        If (isSSLServerHeader And (Not isSSLServer) And (Not useDirectFileTransfer)) OrElse (SolneZa.SDK.Utility.IsCloudFlareFlexibleSsl And (Not useDirectFileTransfer)) Then

            URL = String.Format("{0}/~PageProxy.axd?Point={1}", SolneZa.SDK.Utility.GetUrlForServerToServerCommunication(_server.ServerId), pointId)

            TCACookie = "TCACookie" & pointId

            SolneZa.SDK.Cache.StorePageParameter(TCACookie, URL)


            ' There is no MVC theme branch here: any current page resolves to the
            ' CustomScriptProxy page.
            If SolneZa.SDK.Web.Utility.Page Is Nothing Then
                URL = System.Web.VirtualPathUtility.ToAbsolute(String.Format("~/api/Proxy?Point={0}", TCACookie))
            Else
                URL = SolneZa.SDK.Web.Utility.Page.ResolveClientUrl(String.Format("~/ui/CustomScriptProxy?Point={0}", TCACookie))
            End If
        End If

        ' The payload is stored on every path under the same point id that names the .aspx page or
        ' follows the TCACookie prefix.
        _server.ServerUtilitiesService.StorePageParameter(pointId, _db.ToString)

        Return URL
    End Function

End Class
