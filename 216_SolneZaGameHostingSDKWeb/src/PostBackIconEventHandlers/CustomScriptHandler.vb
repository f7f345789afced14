' Runs a game service's custom script when a toolbar button or menu item is clicked. ClickHandler
' reads the script identity packed into the sender's "ScriptId" attribute and finds the matching
' script among the selected game's scripts. It then checks execute permission and either redirects
' to a variable prompt page or builds a RemoteCustomScript. ExecuteScript turns that object into
' client-side JavaScript that opens a console window, reloads or redirects, depending on the theme
' and the query string. It emits the JavaScript through the Ajax manager or as a startup script.
Imports System.Web
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Web.UI
Imports SolneZa.SDK.Web

Namespace PostBackIconEventHandlers

    ''' <summary>
    ''' Custom Script Handler
    ''' </summary>
    Public Class CustomScriptHandler
        Implements IPostBackMenuIconEventHandler

        ' Window Name
        Public Const WindowName As String = "ConsoleWindow"

        ''' <summary>
        ''' Click Handler
        ''' </summary>
        ''' <param name="sender">Sender</param>
        ''' <param name="e">Event Arguments</param>
        Public Sub ClickHandler(ByVal sender As Object, ByVal e As System.EventArgs) Implements IPostBackMenuIconEventHandler.ClickHandler
            ' Every exception in the click path, including the not-found and access-denied ones
            ' thrown below, is written to the log and swallowed here, so nothing propagates to the
            ' page.
            Try

                ' Get the service.
                Dim selectedService As Service = Service.GetSelectedService()
                ' A stored status of Unknown is treated as a service whose installation failed;
                ' the message comes from the Punkbuster handler's resources.
                If selectedService.StatusFromDb.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Unknown Then
                    ' Installation failed, scripts are not available.
                    Throw New Exception(Resources.PostBackIconEventHandlers.PunkbusterHandler.Message_NotAvailable)
                End If

                ' Variables
                Dim script As GameScript
                Dim remoteCustomScript As RemoteCustomScript

                ' Get Data
                Dim selectedGame As Game = New Game(selectedService.GameId)

                ' Load Variables from Control.
                Dim scriptId As Integer = 0
                ' The mod id is the second field of the sender's "ScriptId" attribute and must
                ' equal the script's ModId.
                Dim modId As Integer = 0
                ' The third field is compared with the script's GameId; a value of 0 becomes
                ' IsStandaloneModpack=1 on the prompt page and True in the RemoteCustomScript
                ' constructor.
                Dim supportModified As Integer = 0
                Dim pageTitle As String

                ' Get ids from the sender control.
                If TypeOf sender Is Telerik.Web.UI.RadToolBarButton Then
                    Dim toolBarButton As Telerik.Web.UI.RadToolBarButton = CType(sender, Telerik.Web.UI.RadToolBarButton)
                    ' The attribute holds three pipe-separated integers, e.g. "7|3|0" gives
                    ' scriptId 7, modId 3, supportModified 0; fewer parts or non-numeric text
                    ' throws and ends in the catch.
                    scriptId = CInt(toolBarButton.Attributes("ScriptId").Split("|"c)(0))
                    modId = CInt(toolBarButton.Attributes("ScriptId").Split("|"c)(1))
                    supportModified = CInt(toolBarButton.Attributes("ScriptId").Split("|"c)(2))
                    pageTitle = toolBarButton.Text
                Else
                    ' Any sender that is not a RadToolBarButton is cast to RadMenuItem; other
                    ' types fail the cast and are logged.
                    Dim toolBarButton As Telerik.Web.UI.RadMenuItem = CType(sender, Telerik.Web.UI.RadMenuItem)
                    scriptId = CInt(toolBarButton.Attributes("ScriptId").Split("|"c)(0))
                    modId = CInt(toolBarButton.Attributes("ScriptId").Split("|"c)(1))
                    supportModified = CInt(toolBarButton.Attributes("ScriptId").Split("|"c)(2))
                    pageTitle = toolBarButton.Text
                End If

                ' Get the script.
                script = Nothing

                ' Go through all the scripts.
                For Each currentScript As GameScript In selectedGame.AllScripts
                    ' All three ids must match, and the first matching script in AllScripts wins.
                    If currentScript.ScriptId = scriptId And currentScript.ModId = modId And currentScript.GameId = supportModified Then
                        script = currentScript
                        Exit For
                    End If
                Next

                ' Check if script is found
                If script Is Nothing Then Throw New Exception("Could not find script")

                ' Check Permissions
                If Not script.CurrentUserHasExecutePermission(SolneZa.SDK.Objects.Server.GetSelectedServer(), selectedService) Then Throw New SolneZa.SDK.Security.SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)

                ' Check if the script prompts for variables.
                If script.PromptVariables Then
                    ' Scripts that prompt for variables are sent to a page that collects them,
                    ' carrying the service id, the script id and the standalone flag.
                    SolneZa.SDK.Web.Utility.Redirect(String.Format("~/gameHosting/ServiceRemoteCustomScript.aspx?ServiceId={0}&ScriptId={1}&IsStandaloneModpack={2}", selectedService.ServiceId, script.ScriptId, IIf(supportModified = 0, 1, 0)))
                End If

                ' Load Remote Script
                If TypeOf sender Is Telerik.Web.UI.RadToolBarButton Then
                    ' The popup flag comes from the matched script, and the title is the text of
                    ' the clicked control.
                    remoteCustomScript = New RemoteCustomScript(SolneZa.SDK.Objects.Server.GetSelectedServer(), selectedService.ServiceId, scriptId, modId, supportModified = 0, pageTitle, script.ExecuteInPopup)
                Else
                    remoteCustomScript = New RemoteCustomScript(SolneZa.SDK.Objects.Server.GetSelectedServer(), selectedService.ServiceId, scriptId, modId, supportModified = 0, pageTitle, script.ExecuteInPopup)
                End If

                ' Execute Script
                ExecuteScript(remoteCustomScript, selectedService)

            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Executes the script.
        ''' </summary>
        ''' <param name="remotescript">The remotescript.</param>
        ''' <param name="service">The service.</param>
        Public Shared Sub ExecuteScript(ByVal remotescript As RemoteCustomScript, ByVal service As Service)

            ' Load Background Color
            Dim backgroundColor As String = "000000"
            ' These defaults are kept unless the request is a web request with an authenticated
            ' session under an MVC theme, whose configuration may override BackgroundColor and
            ' TextColor.
            Dim textColor As String = "c0c0c0"

            ' Check if the mvc theme in dashboard. If yes, then provide color codes.
            If SolneZa.SDK.Utility.IsWebEnvironment() AndAlso SolneZa.SDK.Session.IsAuthenticated() AndAlso SolneZa.SDK.Web.Theme.SelectedThemeIsMVC() Then
                Dim themeInfo As SolneZa.SDK.Web.Theme.CustomThemeInfo = SolneZa.SDK.Web.Theme.GetSelectedCustomThemeInfo()
                backgroundColor = CStr(themeInfo.Configuration.GetValue("BackgroundColor", backgroundColor))
                textColor = CStr(themeInfo.Configuration.GetValue("TextColor", textColor))
            End If

            ' Get Url
            Dim url As String = remotescript.GetUrl(backgroundColor, textColor)

            '  Variables
            Dim currentPage As SolneZa.SDK.Web.UI.Page = CType(HttpContext.Current.Handler, SolneZa.SDK.Web.UI.Page)

            Dim jsScript As String
            ' Under an MVC theme, a popup script opens with the script's own GetUrl(True, True)
            ' rather than the coloured url, and other scripts only reload the page.
            If SolneZa.SDK.Web.Theme.SelectedThemeIsMVC() Then
                If remotescript.ExecuteInPopup Then
                    jsScript = String.Format("createRadWindow('{0}', '{1}', '{2}', 'reload');", remotescript.GetUrl(True, True), WindowName, remotescript.PageTitle.Replace("'", "\'"))
                Else
                    ' Reload is enough
                    jsScript = "reloadPage();"
                End If
            Else
                ' Without a LoadContent query value the console window opens with the coloured
                ' url; with one, the page redirects back to the referring page.
                If SolneZa.SDK.Web.Utility.Page.Request.QueryString("LoadContent") Is Nothing Then
                    jsScript = "createRadWindow('{0}', '{1}', '{2}', 'sp_open:{3}', 'reload');"
                Else
                    jsScript = "redirectToRefPage(0);"
                End If
            End If

            ' The title is escaped for a single-quoted JS literal: & becomes __AMP__, a backslash
            ' becomes __ES__, and a quote becomes \'. The fourth argument is the resolved
            ' Servers.aspx url for the service.
            Dim script As String = String.Format(jsScript, url, "ConsoleWindow", remotescript.PageTitle.Replace("&", "__AMP__").Replace("\", "__ES__").Replace("'", "\'"), SolneZa.SDK.Web.Utility.Page.ResolveUrl(String.Format("~/gameHosting/Servers.aspx?serviceid={0}", service.ServiceId)))

            ' Execute Script
            If SolneZa.SDK.Web.Utility.IsAjaxPostBack() Then
                ' Ajax postbacks receive the script as a response script; full postbacks register
                ' it once per page type, wrapped in a document-ready handler.
                currentPage.DefaultAjaxManager.ResponseScripts.Add(script)
            Else
                currentPage.ClientScript.RegisterStartupScript(currentPage.GetType(), "CustomScriptHandler.InitializeConsole", String.Format("$(document).ready(function(){{ {0} }});", script), True)
            End If

        End Sub

        ''' <summary>
        ''' Initializes the handler.
        ''' </summary>
        ''' <param name="sender">The sender.</param>
        ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
        Public Sub InitializeHandler(ByVal sender As Object, ByVal e As System.EventArgs) Implements SolneZa.SDK.Web.UI.IPostBackMenuIconEventHandler.InitializeHandler
        End Sub
    End Class
End Namespace
