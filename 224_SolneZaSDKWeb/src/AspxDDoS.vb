Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Security
Imports System.Web
Imports SolneZa.SDK

''' <summary>
''' Every field and method is Shared, so one counter, threshold and attack timestamp serve all
''' requests in the application domain.
''' </summary>
Public Class AspxDDoS
    ''' <summary>
    ''' UTC time at which attack mode was last switched on; it keeps attack mode active for at least
    ''' 5 minutes (CheckCps) or 30 minutes (Application_EndRequest) before either can clear it.
    ''' </summary>
    Private Shared cpsLastPulse As DateTime
    ''' <summary>
    ''' Calls counted so far within the second named by lastPulseStamp; it is reset to 1 when a new
    ''' second begins.
    ''' </summary>
    Private Shared cps As Long = 0
    ''' <summary>
    ''' Holds only the seconds component (0–59) of the clock, and it is compared only for equality.
    ''' </summary>
    Private Shared lastPulseStamp As Integer = DateTime.Now.Second
    ''' <summary>
    ''' Stays -1 until CheckCps first loads the configuration; any value of zero or less turns off
    ''' attack detection in both CheckCps and Application_EndRequest.
    ''' </summary>
    Private Shared attackActivationAnonRequests As Integer = -1
    ''' <summary>
    ''' Guards cps and lastPulseStamp so concurrent requests do not lose increments or reset the
    ''' count twice.
    ''' </summary>
    Private Shared ReadOnly cpsLock As New Object()

    ''' <summary>
    ''' Counts calls per wall-clock second. When a call arrives in a new second, it judges the
    ''' finished second's count against the threshold, switches attack mode on or off, and starts
    ''' the new count.
    ''' </summary>
    Private Shared Sub CheckCps()
        ' The threshold is reloaded from SecurityConfig at most once per 5-minute cache lifetime,
        ' so configuration changes take effect within that window.
        If Cache.GetFromCache("ddosControlInvoked") Is Nothing Then
            ' Prevent too many concurrent calls
            ' by adding a simple flag and a cache entry
            ' That will expire every 5 minutes

            Dim config As New SecurityConfig()
            attackActivationAnonRequests = config.AttackModeActivateAnonymousRequests
            Cache.StoreToCache("ddosControlInvoked", True, New TimeSpan(0, 5, 0))
        End If

        SyncLock cpsLock
            ' While the second is unchanged, the call only adds to the count; evaluation happens
            ' on the first call of the next second.
            If lastPulseStamp = DateTime.Now.Second Then
                cps += 1
            Else
                If attackActivationAnonRequests > 0 Then
                    ' Example: with a threshold of 100, a finished second that counted 120 calls
                    ' gives True, and one that counted 40 gives False.
                    Dim theReqUnderAttack = cps >= attackActivationAnonRequests

                    ' The flag is set and logged only on the transition into attack mode, so a
                    ' sustained flood logs once rather than every second.
                    If theReqUnderAttack And Not Network.GetIsWebUnderAttack() Then
                        Network.SetIsWebUnderAttack(theReqUnderAttack)
                        cpsLastPulse = Date.Now.ToUniversalTime()
                        LogManager.Write(String.Format("The webserver is now under a DoS attack. " & "{0} Cps were reached.", cps), Interfaces.Logging.LogType.Information)
                    ElseIf Not theReqUnderAttack And Network.GetIsWebUnderAttack() AndAlso _
                            cpsLastPulse.AddMinutes(5) < Date.Now.ToUniversalTime() Then
                        ' Leaving attack mode needs a second below the threshold and more than 5
                        ' minutes since activation. For example, if activated at 12:00:00 UTC, a
                        ' quiet second at 12:04 keeps the mode, while one at 12:05:01 clears it.
                        Dim bannedIps = Network.GetBannedAnonymousIps()
                        Network.SetIsWebUnderAttack(theReqUnderAttack)
                        LogManager.Write(String.Format("The webserver is no longer under a DoS attack. " & "{0} Cps were reached with {1} unique anonymous IPs banned.", cps, _
                                                       String.Join(",", bannedIps.ToArray())), Interfaces.Logging.LogType.Information)
                    End If
                End If

                ' The current call is the first one of the new second, which is why the count
                ' restarts at 1 and not 0.
                lastPulseStamp = DateTime.Now.Second
                cps = 1
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Anonymous requests to the public URLs feed the per-second counter. Among those URLs, a
    ''' request from a banned IP gets a 403 with the banned message, and the response is ended.
    ''' </summary>
    Public Shared Sub Application_BeginRequest()
        Dim request = HttpContext.Current.Request
        Dim response = HttpContext.Current.Response

        'Prevent attacks against public URLs
        If Not request.IsAuthenticated AndAlso (request.Url.PathAndQuery = "/" Or _
            request.Url.PathAndQuery.StartsWith("/Home", StringComparison.InvariantCultureIgnoreCase) Or _
            request.Url.PathAndQuery.Equals("/Account/Login", StringComparison.InvariantCultureIgnoreCase) Or _
            request.Url.PathAndQuery.IndexOf("resource.axd", StringComparison.InvariantCultureIgnoreCase) <> -1 Or _
            request.Url.PathAndQuery.IndexOf("tcaserver.asmx", StringComparison.InvariantCultureIgnoreCase) <> -1) Then
            CheckCps()
        End If

        ' This list omits the "/Home" prefix counted above, so banned IPs are not blocked on /Home
        ' paths here. Because `Or` is used, every comparison is evaluated.
        If Not request.IsAuthenticated AndAlso (request.Url.PathAndQuery = "/" Or _
            request.Url.PathAndQuery.Equals("/Account/Login", StringComparison.InvariantCultureIgnoreCase) Or _
            request.Url.PathAndQuery.IndexOf("resource.axd", StringComparison.InvariantCultureIgnoreCase) <> -1 Or _
            request.Url.PathAndQuery.IndexOf("tcaserver.asmx", StringComparison.InvariantCultureIgnoreCase) <> -1) AndAlso Network.IsBannedAnonymousIp(SDK.Utility.GetWebClientIp()) Then
            ' The rejected request is still registered against its IP.
            Network.RegisterAnonymousRequest(SDK.Utility.GetWebClientIp())
            response.Clear()
            response.StatusCode = 403
            response.Write(SDK.Resources.GlobalMessages.Message_IpBanned)
            ' Response.End stops processing of the request, so later pipeline stages and the page
            ' do not run.
            response.End()
        End If
    End Sub

    Public Shared Sub Application_EndRequest()
        Dim request = HttpContext.Current.Request
        Dim response = HttpContext.Current.Response

        'Prevent attacks against public URLs
        If Not request.IsAuthenticated AndAlso (request.Url.PathAndQuery = "/" Or _
           request.Url.PathAndQuery.StartsWith("/Home", StringComparison.InvariantCultureIgnoreCase) Or _
           request.Url.PathAndQuery.Equals("/Account/Login", StringComparison.InvariantCultureIgnoreCase) Or _
           request.Url.PathAndQuery.IndexOf("resource.axd", StringComparison.InvariantCultureIgnoreCase) <> -1 Or _
           request.Url.PathAndQuery.IndexOf("tcaserver.asmx", StringComparison.InvariantCultureIgnoreCase) <> -1) Then
            ' Anonymous requests to the same public URLs are registered per IP once they finish;
            ' this file leaves banning itself to the Network methods.
            Network.RegisterAnonymousRequest(SDK.Utility.GetWebClientIp())
        End If

        ' An authenticated request can also clear attack mode, but only after a 30-minute hold,
        ' which is longer than the 5 minutes CheckCps requires.
        If request.IsAuthenticated AndAlso attackActivationAnonRequests > 0 Then
            ' Reads the count of the second still in progress, which may grow further before
            ' CheckCps evaluates it.
            Dim theReqUnderAttack = cps >= attackActivationAnonRequests

            If Not theReqUnderAttack And Network.GetIsWebUnderAttack() AndAlso _
            cpsLastPulse.AddMinutes(30) < Date.Now.ToUniversalTime() Then
                Dim bannedIps = Network.GetBannedAnonymousIps()
                Network.SetIsWebUnderAttack(theReqUnderAttack)
                LogManager.Write(String.Format("The webserver is no longer under a DoS attack. " & "{0} Cps were reached with {1} unique anonymous IPs banned.", cps, _
                                               String.Join(",", bannedIps.ToArray())), Interfaces.Logging.LogType.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles failed requests. Anonymous errors outside /Home, resource.axd and tcaserver.asmx add
    ''' to the same counter and IP record as in Application_BeginRequest, so "/" and /Account/Login
    ''' are counted here too.
    ''' </summary>
    Public Shared Sub Application_Error()
        Dim request = HttpContext.Current.Request
        Dim response = HttpContext.Current.Response

        ' Hacking attempts logic.
        ' If the request is unauthenticated and not for a public resource URL, record a mistyped URL request.
        If Not request.IsAuthenticated AndAlso _
           Not (request.Url.PathAndQuery.StartsWith("/Home", StringComparison.InvariantCultureIgnoreCase) Or _
               request.Url.PathAndQuery.IndexOf("resource.axd", StringComparison.InvariantCultureIgnoreCase) <> -1 Or _
               request.Url.PathAndQuery.IndexOf("tcaserver.asmx", StringComparison.InvariantCultureIgnoreCase) <> -1) Then
            CheckCps()
            Network.RegisterAnonymousRequest(SDK.Utility.GetWebClientIp())
        End If

        ' There is no URL filter here, so any anonymous request from a banned IP that reaches this
        ' handler gets the 403 response.
        If Not request.IsAuthenticated AndAlso Network.IsBannedAnonymousIp(SDK.Utility.GetWebClientIp()) Then
            Network.RegisterAnonymousRequest(SDK.Utility.GetWebClientIp())
            response.Clear()
            response.StatusCode = 403
            response.Write(SDK.Resources.GlobalMessages.Message_IpBanned)
            response.End()
        End If
    End Sub
End Class
