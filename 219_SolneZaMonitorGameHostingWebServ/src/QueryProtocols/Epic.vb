Imports System.Net
Imports System.Text
Imports System.Web
Imports Newtonsoft.Json.Linq
Imports SolneZa.GameHosting.SDK

Namespace QueryProtocols
    ''' <summary>
    ''' Base for games whose servers are listed in the Epic Online Services matchmaking. A
    ''' subclass supplies the credentials and the attribute keys; this class signs in, finds the
    ''' session of the given address and port and returns it in the QStatResult format.
    ''' </summary>
    Public MustInherit Class Epic
        Implements IQueryProtocol

        ''' <summary>Address of the Epic Online Services API.</summary>
        Private Const ApiUrl As String = "https://api.epicgames.dev"

        Public MustOverride ReadOnly Property ClientId As String
        Public MustOverride ReadOnly Property ClientSecret As String
        Public MustOverride ReadOnly Property DeploymentId As String
        Public MustOverride ReadOnly Property ExternalAuthType As String
        Public MustOverride ReadOnly Property GrantType As String
        Public MustOverride ReadOnly Property NameKey As String
        Public MustOverride ReadOnly Property GameTypeKey As String
        Public MustOverride ReadOnly Property MapKey As String
        Public MustOverride ReadOnly Property NumPlayersKey As String
        Public MustOverride ReadOnly Property MaxPlayersKey As String
        Public MustOverride ReadOnly Property GameName As String

        Public Function Query(queryProtocol As String, ipAddress As String, queryPort As Integer, rootDirectory As String, serviceId As Integer) As String Implements IQueryProtocol.Query
            Try
                Dim session As JToken = FindSession(GetAccessToken(), ipAddress, queryPort)

                ' No session listed for this address and port: the server is offline.
                If session Is Nothing Then
                    Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "6", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
                End If

                Dim rules As New StringBuilder
                Dim attributes As JObject = TryCast(session("attributes"), JObject)
                If attributes IsNot Nothing Then
                    For Each attribute As JProperty In attributes.Properties
                        rules.AppendFormat("<{0}>{1}</{0}>", HttpUtility.HtmlEncode(attribute.Name), HttpUtility.HtmlEncode(attribute.Value.ToString()))
                    Next
                End If

                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "200", HttpUtility.HtmlEncode(ReadValue(session, NameKey)), HttpUtility.HtmlEncode(ReadValue(session, GameTypeKey)), HttpUtility.HtmlEncode(ReadValue(session, MapKey)), Val(ReadValue(session, NumPlayersKey)), Val(ReadValue(session, MaxPlayersKey)), 0, 0, 0, 0, rules.ToString(), String.Empty)
            Catch ex As Exception
                SolneZa.SDK.LogManager.WriteError(ex, queryProtocol, ipAddress, queryPort)
                Return Resources.GameAdmin.QStatResultFormat(HttpUtility.HtmlEncode(queryProtocol), ipAddress, queryPort, "10.2", String.Empty, String.Empty, String.Empty, 0, 0, 0, 0, 0, 0, String.Empty, String.Empty)
            End Try
        End Function

        ''' <summary>
        ''' Signs in with the client's credentials and returns the bearer token.
        ''' </summary>
        Private Function GetAccessToken() As String
            Using client As New WebClient()
                client.Headers(HttpRequestHeader.Authorization) = "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(ClientId & ":" & ClientSecret))
                client.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                Dim form As String = String.Format("grant_type={0}&external_auth_type={1}&deployment_id={2}", HttpUtility.UrlEncode(GrantType), HttpUtility.UrlEncode(ExternalAuthType), HttpUtility.UrlEncode(DeploymentId))
                Dim response As JObject = JObject.Parse(client.UploadString(ApiUrl & "/auth/v1/oauth/token", form))
                Return CStr(response("access_token"))
            End Using
        End Function

        ''' <summary>
        ''' Returns the matchmaking session listed under the address whose port is the query port,
        ''' else the first one under the address, else Nothing.
        ''' </summary>
        Private Function FindSession(accessToken As String, ipAddress As String, queryPort As Integer) As JToken
            Using client As New WebClient()
                client.Headers(HttpRequestHeader.Authorization) = "Bearer " & accessToken
                client.Headers(HttpRequestHeader.ContentType) = "application/json"
                Dim filter As New JObject(New JProperty("criteria", New JArray(New JObject(New JProperty("key", "attributes.ADDRESS_s"), New JProperty("op", "EQUAL"), New JProperty("value", ipAddress)))))
                Dim response As JObject = JObject.Parse(client.UploadString(String.Format("{0}/matchmaking/v1/{1}/filter", ApiUrl, DeploymentId), filter.ToString()))
                Dim sessions As JArray = TryCast(response("sessions"), JArray)
                If sessions Is Nothing OrElse sessions.Count = 0 Then Return Nothing
                For Each session As JToken In sessions
                    Dim address As String = ReadValue(session, "attributes.ADDRESSBOUND_s")
                    If address.EndsWith(":" & queryPort.ToString()) Then Return session
                Next
                Return sessions(0)
            End Using
        End Function

        ''' <summary>
        ''' Reads a dotted path such as "attributes.MAPNAME_s" or "totalPlayers"; empty when absent.
        ''' </summary>
        Private Shared Function ReadValue(session As JToken, key As String) As String
            Dim value As JToken = session.SelectToken(key)
            If value Is Nothing Then Return String.Empty
            Return value.ToString()
        End Function

    End Class
End Namespace
