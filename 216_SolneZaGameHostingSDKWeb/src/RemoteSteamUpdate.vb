' Builds a one-time link to a remote server page that receives an application name, its arguments
' and a delete flag for one service. The constructor fills an XmlField with these values plus the
' title, colours, user name and reported IP. OutputFilters can be added afterwards. GetUrl stores
' the field on the server under a new GUID and returns a direct, direct-file-transfer or proxy
' link. OutputFilters must therefore be set before GetUrl to be included.
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Database

Public Class RemoteSteamUpdate
    Private _db As New XmlField
    Private _server As Server

    Public Sub New(server As Server, application As String, arguments As String, pageTitle As String, deleteApplication As Boolean, serviceId As Integer)
        Me.New(server, application, arguments, pageTitle, deleteApplication, serviceId, "Red", "Green")
    End Sub
    Public Sub New(server As Server, application As String, arguments As String, pageTitle As String, deleteApplication As Boolean, serviceId As Integer, backgroundColor As String, textColor As String)
        _server = server
        _db.SetValue("Application", application)
        _db.SetValue("Arguments", arguments)
        _db.SetValue("PageTitle", pageTitle)
        _db.SetValue("DeleteApplication", deleteApplication)
        _db.SetValue("ServiceId", serviceId)
        _db.SetValue("backgroundColor", backgroundColor)
        _db.SetValue("textColor", textColor)

        Dim remoteIp = SolneZa.SDK.Utility.GetWebClientIp()

        Dim currentUser As User = Session.GetCurrentUser

        ' Admins, sub-admins and ViewRemoteAdminIps holders are reported as localhost rather than
        ' by their client IP.
        If currentUser.UserType = UserType.Admin OrElse currentUser.UserType = UserType.SubAdmin OrElse SolneZa.SDK.Security.SecurityManager.UserHasPermission(currentUser, "SpecialPermissions", SolneZa.SDK.Security.SpecialPermissionType.ViewRemoteAdminIps) Then remoteIp = "localhost"

        _db.SetValue("UserName", currentUser.UserName)
        _db.SetValue("RemoteIpAddress", remoteIp)
    End Sub

    ''' <summary>
    ''' An unset filter list reads as an empty array, never Nothing; a stored value that is not a
    ''' String array makes the DirectCast throw.
    ''' </summary>
    Public Property OutputFilters As String()
        Get
            Dim filters() As String = DirectCast(_db.GetValue("OutputFilters"), String())
            If filters Is Nothing Then
                filters = {}
            End If
            Return filters
        End Get
        Set(value As String())
            ' Only GetUrl calls made after this setter include the new filters in the stored
            ' payload.
            _db.SetValue("OutputFilters", value)
        End Set
    End Property


    Public ReadOnly Property Application As String
        Get
            Return CStr(_db.GetValue("Application"))
        End Get
    End Property

    Public ReadOnly Property Arguments As String
        Get
            Return CStr(_db.GetValue("Arguments"))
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

        ' Direct transfer needs a secure port, since it switches the link to HTTPS.
        useDirectFileTransfer = _server.SupportsDirectFileTransfer And _server.AllowDirectFileTransfer And (Not String.IsNullOrEmpty(_server.DirectFileTransferHostname)) And (_server.SecurePort > 0)
        ' Unlike the fast-download and PunkBuster links, direct transfer here does not depend on
        ' the browser request being HTTPS, so a plain-HTTP page still gets an HTTPS link to the
        ' transfer host.
        If useDirectFileTransfer AndAlso _server.SecurePort > 0 Then
            hostname = _server.DirectFileTransferHostname
            isSSLServer = True
        End If

        URL = String.Format("http{0}://{1}:{2}/{3}/{4}.aspx", IIf(isSSLServer, "s", ""), hostname, IIf(isSSLServer, _server.SecurePort, _server.StandardPort), _server.MonitorVirtualDirectory, pointId)

        ' While direct transfer is used, no proxy is used.
        If (isSSLServerHeader And Not isSSLServer And Not useDirectFileTransfer) OrElse ((SolneZa.SDK.Utility.IsCloudFlareFlexibleSsl) And (Not useDirectFileTransfer)) Then

            URL = String.Format("{0}/~PageProxy.axd?Point={1}", SolneZa.SDK.Utility.GetUrlForServerToServerCommunication(_server.ServerId), pointId)

            TCACookie = "TCACookie" & pointId

            ' The server-side proxy URL is cached under TCACookie plus the point id, and the
            ' browser receives only that key in the local proxy address.
            SolneZa.SDK.Cache.StorePageParameter(TCACookie, URL)


            If SolneZa.SDK.Web.Utility.Page Is Nothing Then
                URL = System.Web.VirtualPathUtility.ToAbsolute(String.Format("~/api/Proxy?Point={0}", TCACookie))
            Else
                URL = SolneZa.SDK.Web.Utility.Page.ResolveClientUrl(String.Format("~/ui/CustomScriptProxy?Point={0}", TCACookie))
            End If
        End If

        ' The payload is stored on every path after all _db writes, keyed by the point id carried
        ' in the returned link.
        _server.ServerUtilitiesService.StorePageParameter(pointId, _db.ToString)

        Return URL
    End Function


End Class
