' Packages a request to run a custom script for a service on a remote server and turns it into a
' one-time link. The constructor fills an XmlField with the script, service and caller details.
' GetUrl adds the display options and stores the serialized field on the remote server under a
' fresh GUID. It returns either a direct link to that GUID's page in the server's monitor
' directory or a local proxy link. The properties read back what the constructor stored.
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Database

Public Class RemoteCustomScript
    ''' <summary>
    ''' The whole payload: whatever is set here before StorePageParameter in GetUrl is what the
    ''' remote page receives.
    ''' </summary>
    Private _db As New XmlField
    Private _server As Server

    Public Sub New(server As Server, serviceId As Integer, scriptId As Integer, modId As Integer, isGlobal As Boolean, pageTitle As String, executeInPopup As Boolean)
        ' Without explicit variables an empty XmlField is used, so ScriptVariables is stored as
        ' that field's empty string form.
        Me.New(server, serviceId, scriptId, modId, isGlobal, pageTitle, New XmlField, executeInPopup)
    End Sub
    Public Sub New(server As Server, serviceId As Integer, scriptId As Integer, modId As Integer, isGlobal As Boolean, pageTitle As String, scriptVariables As XmlField, executeInPopup As Boolean)
        _server = server
        _db.SetValue("ServiceId", serviceId)
        _db.SetValue("ScriptId", scriptId)
        _db.SetValue("ModId", modId)
        _db.SetValue("IsGlobal", isGlobal)
        _db.SetValue("PageTitle", pageTitle)
        _db.SetValue("ScriptVariables", scriptVariables.ToString)

        Dim remoteIp = SolneZa.SDK.Utility.GetWebClientIp()

        Dim currentUser As User = Session.GetCurrentUser
        ' Admins, sub-admins and users holding ViewRemoteAdminIps are recorded as localhost
        ' instead of their client IP.
        If currentUser.UserType = UserType.Admin OrElse currentUser.UserType = UserType.SubAdmin OrElse SolneZa.SDK.Security.SecurityManager.UserHasPermission(currentUser, "SpecialPermissions", SolneZa.SDK.Security.SpecialPermissionType.ViewRemoteAdminIps) Then remoteIp = "localhost"
        _db.SetValue("UserName", currentUser.UserName)
        _db.SetValue("UserId", currentUser.UserId)
        _db.SetValue("RemoteIpAddress", remoteIp)
        _db.SetValue("ExecuteInPopup", executeInPopup)
    End Sub

    Public ReadOnly Property ServiceId As Integer
        Get
            Return CInt(_db.GetValue("ServiceId"))
        End Get
    End Property

    Public ReadOnly Property PageTitle As String
        Get
            ' A PageTitle stored as Nothing reads back as an empty string.
            If CStr(_db.GetValue("PageTitle")) Is Nothing Then
                Return String.Empty
            Else
                Return CStr(_db.GetValue("PageTitle"))
            End If
        End Get
    End Property

    Public ReadOnly Property ScriptId As Integer
        Get
            Return CInt(_db("ScriptId"))
        End Get
    End Property

    Public ReadOnly Property ModId As Integer
        Get
            Return CInt(_db("ModId"))
        End Get
    End Property

    Public ReadOnly Property IsGlobal As Boolean
        Get
            Return CBool(_db("IsGlobal"))
        End Get
    End Property

    Public ReadOnly Property ExecuteInPopup As Boolean
        Get
            Return CBool(_db("ExecuteInPopup"))
        End Get
    End Property

    Public Overloads Function GetUrl() As String
        Return GetUrl(False, False, "Red", "Green")
    End Function


    Public Overloads Function GetUrl(backgroundColor As String, textColor As String) As String
        Return GetUrl(False, False, backgroundColor, textColor)
    End Function

    Public Overloads Function GetUrl(forceProxy As Boolean, ajaxResponse As Boolean) As String
        Return GetUrl(forceProxy, ajaxResponse, "Red", "Green")
    End Function

    ''' <summary>
    ''' AjaxResponse and the colours are written into _db first so they are part of the payload
    ''' stored below; each call overwrites the values from the previous call.
    ''' </summary>
    Public Overloads Function GetUrl(forceProxy As Boolean, ajaxResponse As Boolean, backgroundColor As String, textColor As String) As String

        _db("AjaxResponse") = ajaxResponse
        _db("backgroundColor") = backgroundColor
        _db("textColor") = textColor

        Dim URL As String = ""
        Dim pointId As String = Guid.NewGuid.ToString
        Dim TCACookie As String

        Dim isSSLServer As Boolean = _server.SecurePort > 0 AndAlso Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DOTNET_HTTPS_PORT")) AndAlso Environment.GetEnvironmentVariable("DOTNET_HTTPS_PORT").Equals("true", StringComparison.InvariantCultureIgnoreCase)
        Dim isSSLServerHeader As Boolean = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            isSSLServerHeader = System.Web.HttpContext.Current.Request.IsSecureConnection
        End If

        URL = String.Format("http{0}://{1}:{2}/{3}/{4}.aspx", IIf(isSSLServer, "s", ""), SolneZa.SDK.Misc.Server.GetIpHostname(_server.ServerId, _server.PrimaryIp), IIf(isSSLServer, _server.SecurePort, _server.StandardPort), _server.MonitorVirtualDirectory, pointId)

        ' A proxy is used when forced, when the browser request is HTTPS but the server link is
        ' plain HTTP, or when IsCloudFlareFlexibleSsl is set; the browser then gets only a cache
        ' key, never the server address.
        If forceProxy OrElse (isSSLServerHeader And (Not isSSLServer)) OrElse SolneZa.SDK.Utility.IsCloudFlareFlexibleSsl Then

            URL = String.Format("{0}/~PageProxy.axd?Point={1}", SolneZa.SDK.Utility.GetUrlForServerToServerCommunication(_server.ServerId), pointId)

            TCACookie = "TCACookie" & pointId

            SolneZa.SDK.Cache.StorePageParameter(TCACookie, URL)

            ' With no current page an absolute ~/api/Proxy path is built; MVC themes resolve the
            ' same api/Proxy endpoint against the page, and other themes use the CustomScriptProxy
            ' page.
            If SolneZa.SDK.Web.Utility.Page Is Nothing Then
                URL = System.Web.VirtualPathUtility.ToAbsolute(String.Format("~/api/Proxy?Point={0}", TCACookie))
            ElseIf SolneZa.SDK.Web.Theme.SelectedThemeIsMVC Then
                URL = SolneZa.SDK.Web.Utility.Page.ResolveClientUrl(String.Format("~/api/Proxy?Point={0}", TCACookie))
            Else
                URL = SolneZa.SDK.Web.Utility.Page.ResolveClientUrl(String.Format("~/ui/CustomScriptProxy?Point={0}", TCACookie))
            End If
        End If

        ' This runs on both paths after all _db writes; the remote page finds the payload by this
        ' point id, and the new GUID per call gives each link its own stored copy.
        _server.ServerUtilitiesService.StorePageParameter(pointId, _db.ToString)

        Return URL
    End Function

End Class
