Imports System.Text
Imports System.Web
Imports SolneZa.SDK.Objects

''' <summary>
''' Implements support for the basic HTTP authentication used by SolneZa.
''' </summary>
'''
''' <remarks>
''' Only requests to .asmx files are handled.
''' 
''' The module expects the credentials under the HTTP Basic scheme. The authentication header should be passed as stated
''' by the RFC 2617. The credentials are checked against the user name and password of an active user account.
''' </remarks>
Public Class BasicAuthentication
    Implements IHttpModule
    ''' <summary>
    ''' Initializes the module. Subscribes to the HTTP events used to authenticate and authorize the request.
    ''' </summary>
    ''' <param name="context">Required application context</param>
    Public Sub Init(ByVal context As HttpApplication) Implements IHttpModule.Init
        AddHandler context.AuthenticateRequest, AddressOf context_AuthenticateRequest
        AddHandler context.AuthorizeRequest, AddressOf context_AuthorizeRequest
        AddHandler context.BeginRequest, AddressOf context_BeginRequest
    End Sub

    ''' <summary>
    ''' Handles the AuthenticateRequest event
    ''' </summary>
    ''' <param name="sender">The event sender</param>
    ''' <param name="e">The event info</param>
    Public Sub context_AuthenticateRequest(ByVal sender As Object, ByVal e As EventArgs)
        Dim app As HttpApplication = DirectCast(sender, HttpApplication)
        TryAuthenticateRequest(app)
    End Sub

    ''' <summary>
    ''' Handles the AuthorizeRequest event
    ''' </summary>
    ''' <param name="sender">The event sender</param>
    ''' <param name="e">The event info</param>
    Public Sub context_AuthorizeRequest(ByVal sender As Object, ByVal e As EventArgs)
        Dim app As HttpApplication = DirectCast(sender, HttpApplication)
        Dim authenticateResult As Boolean = TryAuthenticateRequest(app)

        If Not authenticateResult Then
            ReplyForbidden(app)
        End If
    End Sub

    ''' <summary>
    ''' Handles the BeginRequest event
    ''' </summary>
    ''' <param name="sender">The event sender</param>
    ''' <param name="e">The event info</param>
    Public Sub context_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
        Dim context As HttpApplication = DirectCast(sender, HttpApplication)

        If Not Session.IsAuthenticated() Then
            If Not TryAuthenticateRequest(context) Then
                ReplyUnauthorized(context)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replies with a status code 401 and adds the www-authenticate header to the response.
    ''' This indicates the remote client that the current request requires credentials passed under
    ''' the basic HTTP scheme.
    ''' </summary>
    ''' <param name="app">Authentication context</param>
    Private Sub ReplyUnauthorized(ByVal app As HttpApplication)
        app.Response.Clear()
        app.Response.StatusCode = 401
        app.Response.StatusDescription = "Access Denied"
        app.Response.AppendHeader("WWW-Authenticate", "basic realm=""SolneZa Compatible Connection""")
        app.Response.Write("401 Access Denied")
        app.Response.End()
    End Sub

    ''' <summary>
    ''' Replies with a status code 403 to indicate the remote client that the current request is forbidden.
    ''' </summary>
    ''' <param name="app">Authentication context</param>
    Private Sub ReplyForbidden(ByVal app As HttpApplication)
        app.Response.Clear()
        app.Response.StatusCode = 403
        app.Response.StatusDescription = "Forbidden"
        app.Response.Write("403 Forbidden")
        app.Response.End()
    End Sub

    ''' <summary>
    ''' Tries to authenticate the remote client. 
    ''' If already authenticated, no additional work is made.
    ''' If not and the authentication credentials are correct, the context is authenticated and the remote client proceeds with the request.
    ''' If the access credentials are incorrect, False is returned.
    ''' </summary>
    ''' <param name="app">Authentication context</param>
    ''' <returns>A boolean value indicating if the remote client is already authenticated or if the credentials are correct for the corresponding account.</returns>
    Private Function TryAuthenticateRequest(ByVal app As HttpApplication) As Boolean
        Dim result As Boolean
        Dim credentials As String
        Dim username As String
        Dim foundUser As User

        ' If the context is already authenticated return immediately since no more work is needed anymore
        If CBool(app.Context.Items("basicAuthenticated")) = True Then
            Return True
        End If

        ' Handle only requests to asmx files
        If app.Request.Url.LocalPath.EndsWith(".asmx", StringComparison.InvariantCultureIgnoreCase) Then
            Dim authHeaderValue = app.Request.Headers("Authorization")

            If Not String.IsNullOrEmpty(authHeaderValue) Then
                ' Handle only basic authentication. Ignore any other kind of authentication and let other modules handle it 
                If authHeaderValue.StartsWith("basic ", StringComparison.InvariantCultureIgnoreCase) Then
                    Try
                        credentials = Encoding.Default.GetString(Convert.FromBase64String(authHeaderValue.Substring(6)))
                    Catch ex As FormatException
                        Return False
                    End Try
                    username = credentials.Substring(0, Math.Max(credentials.IndexOf(":"), 0))

                    If Not String.IsNullOrEmpty(username) Then
                        Dim password As String = credentials.Substring(credentials.IndexOf(":") + 1)
                        foundUser = User.GetUserByUserName(username)
                        If foundUser IsNot Nothing AndAlso foundUser.Status = UserStatus.Active AndAlso foundUser.UserName.Equals(username, StringComparison.InvariantCultureIgnoreCase) AndAlso _
                           password = foundUser.Password Then
                            app.Context.Items("basicAuthenticated") = True
                            Return True
                        End If
                    End If
                End If
            End If
        Else
            Return True
        End If

        Return result
    End Function

    ''' <summary>
    ''' Nothing to dispose
    ''' </summary>
    Public Sub Dispose() Implements IHttpModule.Dispose
        'nothing to dispose
    End Sub
End Class
