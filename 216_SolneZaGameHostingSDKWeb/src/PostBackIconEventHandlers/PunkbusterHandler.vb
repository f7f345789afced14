' Handles the PunkBuster icon for the selected game service. A click checks the user's PunkBuster
' permission and the service status, then builds a RemotePunkbusterUpdate for the selected server.
' It then emits client script that opens the resulting link in a tab or popup. GetUrl runs the
' same checks but returns the link itself, or a javascript alert link carrying the error.
' InitializeHandler only attaches the confirmation text.
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Web.UI

Namespace PostBackIconEventHandlers
Public Class PunkbusterHandler
    Implements IPostBackMenuIconEventHandler

    Public Sub ClickHandler(sender As Object, e As EventArgs) Implements IPostBackMenuIconEventHandler.ClickHandler
        ' Every failure below is only logged and no script is emitted, so the click shows nothing;
        ' this covers a denied permission, an Unknown status and a sender of an unexpected type.
        Try
            Dim selectedService As SolneZa.GameHosting.SDK.Objects.Service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService()

            If selectedService.GetPermission("PunkBuster").CurrentUserHasPermission = False Then
                Throw New SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
            End If

            ' A service whose recorded status is Unknown is refused before any link is built or
            ' any payload is stored on the server.
            If selectedService.StatusFromDb.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Unknown Then
                Throw New Exception(Resources.PostBackIconEventHandlers.PunkbusterHandler.Message_NotAvailable)
            End If

            Dim punkbusterUpdate As RemotePunkbusterUpdate

            ' The current handler is cast to the SDK page, so this needs a live request whose
            ' handler is such a page.
            Dim currentPage As SolneZa.SDK.Web.UI.Page = DirectCast(System.Web.HttpContext.Current.Handler, SolneZa.SDK.Web.UI.Page)

            ' Title source: a toolbar button uses its ToolTip when non-empty, else its Text; any
            ' other sender is cast to RadMenuItem and uses its PageTitle attribute when non-empty,
            ' else its Text; the result then passes through ReplaceValues.
            If TypeOf sender Is Telerik.Web.UI.RadToolBarButton Then
                Dim btn As Telerik.Web.UI.RadToolBarButton = CType(sender, Telerik.Web.UI.RadToolBarButton)
                punkbusterUpdate = New RemotePunkbusterUpdate(SolneZa.SDK.Objects.Server.GetSelectedServer, selectedService.ServiceId, SolneZa.SDK.Web.Utility.ReplaceValues(CStr(IIf(String.IsNullOrEmpty(btn.ToolTip) = False, btn.ToolTip, btn.Text))))

            Else
                Dim item = CType(sender, Telerik.Web.UI.RadMenuItem)
                punkbusterUpdate = New RemotePunkbusterUpdate(SolneZa.SDK.Objects.Server.GetSelectedServer, selectedService.ServiceId, SolneZa.SDK.Web.Utility.ReplaceValues(CStr(IIf(String.IsNullOrEmpty(item.Attributes("PageTitle")) = False, item.Attributes("PageTitle"), item.Text))))
            End If

            Dim url As String = punkbusterUpdate.GetUrl

            Dim openPageCommand As String
            ' Any popout query value, even an empty one, selects the popup variant; both variants
            ' get link, tab key, escaped title and the commands page for this service.
            If SolneZa.SDK.Web.Utility.Page.Request.QueryString("popout") Is Nothing Then
                openPageCommand = "handleTabClick('{0}','{1}','{2}','{3}');"
            Else
                openPageCommand = "handleTabClickPopup('{0}','{1}','{2}','{3}');"
            End If

            ' The title goes inside a single-quoted JavaScript argument, so quotes are escaped:
            ' Bob's "PB" becomes Bob\'s &quot;PB&quot;.
            Dim scriptCode As String = String.Format(openPageCommand, url, "OpenInNewTab_Punkbuster", punkbusterUpdate.PageTitle.Replace("""", "&quot;").Replace("'", "\'"), SolneZa.SDK.Web.Utility.Page.ResolveUrl($"~/pages/gameServiceCommands.aspx?action={ selectedService.ServiceId }"))

            ' During an AJAX postback the call goes into the AJAX manager's response scripts; on a
            ' full postback it is registered as a startup script under the key PunkBuster with
            ' script tags added.
            If SolneZa.SDK.Web.Utility.IsAjaxPostBack() Then
                currentPage.DefaultAjaxManager.ResponseScripts.Add(scriptCode)
            Else
                currentPage.ClientScript.RegisterStartupScript(currentPage.GetType(), "PunkBuster", scriptCode, True)
            End If

        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    Public Function GetUrl() As String
        Return GetUrl("Red", "Green")
    End Function

    ''' <summary>
    ''' Runs the same checks as ClickHandler with an empty page title; any failure becomes a
    ''' javascript link, e.g. the message Can't start gives javascript:alert('Can\'t start').
    ''' </summary>
    Public Function GetUrl(backgroundColor As String, textColor As String) As String
        Try
            Dim selectedService As SolneZa.GameHosting.SDK.Objects.Service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService()

            If selectedService.GetPermission("PunkBuster").CurrentUserHasPermission = False Then
                Throw New SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
            End If

            If selectedService.StatusFromDb.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Unknown Then
                Throw New Exception(Resources.PostBackIconEventHandlers.PunkbusterHandler.Message_NotAvailable)
            End If

            Dim punkbusterUpdate As RemotePunkbusterUpdate = New RemotePunkbusterUpdate(SolneZa.SDK.Objects.Server.GetSelectedServer, selectedService.ServiceId, String.Empty, backgroundColor, textColor)

            Return punkbusterUpdate.GetUrl()
        Catch ex As Exception
            LogManager.WriteError(ex)
            Return $"javascript:alert('{ex.Message.Replace("'", "\'")}')"
        End Try
    End Function

    ''' <summary>
    ''' A sender that is neither a toolbar button nor a PageIconInfo fails the cast with an
    ''' InvalidCastException that is not caught here.
    ''' </summary>
    Public Sub InitializeHandler(sender As Object, e As EventArgs) Implements IPostBackMenuIconEventHandler.InitializeHandler
        If TypeOf sender Is Telerik.Web.UI.RadToolBarButton Then
            DirectCast(sender, Telerik.Web.UI.RadToolBarButton).Attributes("ConfirmationText") = Resources.PostBackIconEventHandlers.PunkbusterHandler.Message_Confirm
        Else
            CType(sender, SolneZa.SDK.Web.UI.Page.PageIconInfo).Attributes("ConfirmationText") = Resources.PostBackIconEventHandlers.PunkbusterHandler.Message_Confirm
        End If
    End Sub
End Class
End Namespace
