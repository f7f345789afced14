' Starts a fast-download sync for the selected game service from a toolbar button or menu item.
' ClickHandler checks the "FastDownloadSync" permission and the installation status, builds a
' RemoteFastDownloadSync titled from the sender, and emits JavaScript that opens its URL in a
' window named ConsoleWindow or redirects. The GetUrl overloads repeat the same checks and return
' only the URL, with chosen colours and an empty title. InitializeHandler attaches the
' confirmation resource text to the sender's OnClientClick attribute.
Imports System.Web
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Web.UI

Namespace PostBackIconEventHandlers
    ''' <summary>
    ''' Fast Download Sync Icon Handler
    ''' </summary>
    Public Class FastDownloadSyncHandler
        Implements IPostBackMenuIconEventHandler

        ''' <summary>
        ''' Click Handler
        ''' </summary>
        ''' <param name="sender">Sender</param>
        ''' <param name="e">Event Arguments</param>
        Public Sub ClickHandler(ByVal sender As Object, ByVal e As System.EventArgs) Implements IPostBackMenuIconEventHandler.ClickHandler
            ' Exceptions from the checks, the casts or the script registration are logged and not
            ' rethrown.
            Try

                ' Get the service.
                Dim selectedService As Service = Service.GetSelectedService()

                ' Check permissions
                If Not selectedService.GetPermission("FastDownloadSync").CurrentUserHasPermission() Then Throw New SolneZa.SDK.Security.SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)

                ' Check if service is installed or not.
                If selectedService.StatusFromDb.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Unknown Then
                    ' Installation failed, sync is not available.
                    Throw New Exception(Resources.PostBackIconEventHandlers.FastDownloadSyncHandler.Message_NotAvailable)
                End If

                ' Variables
                Dim remoteFastDownloadSync As RemoteFastDownloadSync

                ' A toolbar button's title is its ToolTip, or its Text when the ToolTip is empty;
                ' the chosen text passes through ReplaceValues.
                If TypeOf sender Is Telerik.Web.UI.RadToolBarButton Then
                    Dim toolBarButton As Telerik.Web.UI.RadToolBarButton = CType(sender, Telerik.Web.UI.RadToolBarButton)
                    remoteFastDownloadSync = New RemoteFastDownloadSync(SolneZa.SDK.Objects.Server.GetSelectedServer(), selectedService.ServiceId, SolneZa.SDK.Web.Utility.ReplaceValues(CStr(IIf(Not String.IsNullOrEmpty(toolBarButton.ToolTip), toolBarButton.ToolTip, toolBarButton.Text))))
                Else
                    ' A menu item's title is its "TaskTitle" attribute, or its Text when that
                    ' attribute is empty; senders of other types fail the cast and are logged.
                    Dim toolBarButton As Telerik.Web.UI.RadMenuItem = CType(sender, Telerik.Web.UI.RadMenuItem)
                    remoteFastDownloadSync = New RemoteFastDownloadSync(SolneZa.SDK.Objects.Server.GetSelectedServer(), selectedService.ServiceId, SolneZa.SDK.Web.Utility.ReplaceValues(CStr(IIf(Not String.IsNullOrEmpty(toolBarButton.Attributes("TaskTitle")), toolBarButton.Attributes("TaskTitle"), toolBarButton.Text))))
                End If

                ' Get Url
                Dim url As String = remoteFastDownloadSync.GetUrl()

                '  Variables
                Dim currentPage As SolneZa.SDK.Web.UI.Page = CType(HttpContext.Current.Handler, SolneZa.SDK.Web.UI.Page)

                ' With no LoadContent query value the sync opens in a window; otherwise the page
                ' returns to the referring page, and the format arguments are ignored because that
                ' template has no placeholders.
                Dim jsScript As String
                If SolneZa.SDK.Web.Utility.Page.Request.QueryString("LoadContent") Is Nothing Then
                    jsScript = "createRadWindow('{0}', '{1}', '{2}', 'sp_open:{3}', 'reload');"
                Else
                    jsScript = "redirectToRefPage(0);"
                End If
                ' The title is escaped for a single-quoted JS literal in the same way as the
                ' custom script handler: &, backslash and quote.
                Dim script As String = String.Format(jsScript, url, "ConsoleWindow", remoteFastDownloadSync.PageTitle.Replace("&", "__AMP__").Replace("\", "__ES__").Replace("'", "\'"), SolneZa.SDK.Web.Utility.Page.ResolveUrl(String.Format("~/gameHosting/Servers.aspx?serviceid={0}", selectedService.ServiceId)))

                ' Execute Script
                If SolneZa.SDK.Web.Utility.IsAjaxPostBack() Then
                    ' Ajax postbacks get the script as a response script; full postbacks register
                    ' it as a document-ready startup script under a fixed key.
                    currentPage.DefaultAjaxManager.ResponseScripts.Add(script)
                Else
                    currentPage.ClientScript.RegisterStartupScript(currentPage.GetType(), "FastDownloadSyncHandler.InitializeConsole", String.Format("$(document).ready(function(){{ {0} }});", script), True)
                End If
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Create the URL
        ''' </summary>
        ''' <returns>Url</returns>
        Public Function GetUrl() As String
            ' Uses the same default colour codes as the custom script handler.
            Return GetUrl("000000", "c0c0c0")
        End Function

        ''' <summary>
        ''' Create the URL
        ''' </summary>
        ''' <returns>Url</returns>
        Public Function GetUrl(ByVal backgroundColor As String, ByVal textColor As String) As String
            ' Repeats ClickHandler's permission and status checks, so this overload fails in the
            ' same cases.
            Try

                ' Get the service.
                Dim selectedService As Service = Service.GetSelectedService()

                ' Check permissions
                If Not selectedService.GetPermission("FastDownloadSync").CurrentUserHasPermission() Then Throw New SolneZa.SDK.Security.SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)

                ' Check if service is installed or not.
                If selectedService.StatusFromDb.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Unknown Then
                    ' Installation failed, sync is not available.
                    Throw New Exception(Resources.PostBackIconEventHandlers.FastDownloadSyncHandler.Message_NotAvailable)
                End If

                ' Variables
                Dim remoteFastDownloadSync As RemoteFastDownloadSync = New RemoteFastDownloadSync(SolneZa.SDK.Objects.Server.GetSelectedServer(), selectedService.ServiceId, String.Empty, backgroundColor, textColor)

                ' Return Url
                Return remoteFastDownloadSync.GetUrl()

            Catch ex As Exception
                LogManager.WriteError(ex)
                ' Failures still yield a string: an about: URL carrying the exception message with
                ' backslashes replaced by __ES__.
                Return String.Format("about:{0}", ex.Message.Replace("\", "__ES__"))
            End Try
        End Function

        ''' <summary>
        ''' Initializes the handler.
        ''' </summary>
        ''' <param name="sender">The sender.</param>
        ''' <param name="e">The <see cref="System.EventArgs" /> instance containing the event data.</param>
        Public Sub InitializeHandler(ByVal sender As Object, ByVal e As System.EventArgs) Implements SolneZa.SDK.Web.UI.IPostBackMenuIconEventHandler.InitializeHandler
            ' Toolbar buttons and page icon infos both get the confirmation text in OnClientClick;
            ' any other sender type fails the cast.
            If TypeOf sender Is Telerik.Web.UI.RadToolBarButton Then
                DirectCast(sender, Telerik.Web.UI.RadToolBarButton).Attributes("OnClientClick") = Resources.PostBackIconEventHandlers.FastDownloadSyncHandler.Message_Confirm
            Else
                CType(sender, SolneZa.SDK.Web.UI.Page.PageIconInfo).Attributes("OnClientClick") = Resources.PostBackIconEventHandlers.FastDownloadSyncHandler.Message_Confirm
            End If
        End Sub
    End Class
End Namespace
