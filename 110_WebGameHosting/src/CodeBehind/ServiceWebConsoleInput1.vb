''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceWebConsoleInput.ascx (ASP.interface_gamehosting_usercontrols_servicewebconsoleinput_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceWebConsoleInput1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelRConPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelRConCommand As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCommand As Telerik.Web.UI.RadTextBox
    Protected WithEvents CheckBoxSaveRConPassword As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents HiddenField1 As System.Web.UI.WebControls.HiddenField
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    ''' <summary>Session key of a remembered RCon password, per service.</summary>
    Private Const RConPasswordKey As String = "ServiceWebConsoleRConPassword{0}"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim service As SolneZa.GameHosting.SDK.Objects.Service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService()
        If service Is Nothing Then
            PanelContainer.Visible = False
            Return
        End If

        ' RCon input asks for the password first (once per session, or saved with the service),
        ' console input writes straight to the server's standard input.
        Dim askPassword As Boolean = service.Game.WebConsole.InputSource = SolneZa.GameHosting.SDK.Objects.WebConsoleInputSource.RCon AndAlso String.IsNullOrEmpty(RConPassword(service))
        LabelRConPassword.Visible = askPassword
        CheckBoxSaveRConPassword.Visible = askPassword
        LabelRConCommand.Visible = Not askPassword
        PanelContainer.Visible = service.Game.WebConsole.InputSource <> SolneZa.GameHosting.SDK.Objects.WebConsoleInputSource.None
    End Sub

    Private Function RConPassword(service As SolneZa.GameHosting.SDK.Objects.Service) As String
        Dim saved As String = CStr(service.CustomFields("RConPassword"))
        If Not String.IsNullOrEmpty(saved) Then Return saved
        Return CStr(Session(String.Format(RConPasswordKey, service.ServiceId)))
    End Function

    ''' <summary>
    ''' Enter in the command box posts back: the text is the RCon password while one is asked for,
    ''' else the command, sent to the service as its game's web console says.
    ''' </summary>
    Protected Sub TextBoxCommand_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxCommand.TextChanged
        Dim service As SolneZa.GameHosting.SDK.Objects.Service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService()
        Dim text As String = TextBoxCommand.Text
        TextBoxCommand.Text = String.Empty
        If service Is Nothing OrElse String.IsNullOrEmpty(text) Then Return

        If LabelRConPassword.Visible Then
            If CheckBoxSaveRConPassword.Checked Then
                service.CustomFields("RConPassword") = text
                service.Save()
            Else
                Session(String.Format(RConPasswordKey, service.ServiceId)) = text
            End If
            Page_Load(sender, e)
            Return
        End If

        Dim server As SolneZa.GameHosting.SDK.Objects.Server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(service.ServerId)
        If service.Game.WebConsole.InputSource = SolneZa.GameHosting.SDK.Objects.WebConsoleInputSource.ConsoleCommands Then
            server.ServiceManagerService.WriteConsoleCommand(service.ServiceId, text)
        Else
            server.GameAdminService.ExecuteRConCommand(service.ServiceId, RConPassword(service), text)
        End If
    End Sub

End Class
