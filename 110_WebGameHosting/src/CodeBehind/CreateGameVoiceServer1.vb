Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.GameHosting.SDK.Automation

''' <summary>
''' Page logic of ~/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx: the owner, the
''' game server and, when one is chosen, its voice server (another voice server: a voice game); Save on the tool bar schedules the
''' automation's create job (CreateGameServer) once per server, now or at the chosen time, with the
''' create information 214 reads. A field the job needs left empty is refused.
''' </summary>
Partial Public Class CreateGameVoiceServer1

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then CreateServices())
        AddHandler ServerList(ServersGameServerDedicatedServer).SelectedIndexChanged, Sub(s, a) ShowServer(ServersGameServerDedicatedServer, DropDownListGameServers, CheckBoxShowHiddenGameServers, DropDownListGameServerIps, False)
        AddHandler ServerList(ServersVoiceServerDedicatedServer).SelectedIndexChanged, Sub(s, a) ShowServer(ServersVoiceServerDedicatedServer, DropDownListVoiceServers, CheckBoxShowHiddenVoiceServers, DropDownListVoiceServerIps, True)
        If IsPostBack Then Return
        Try
            For Each server As SolneZa.SDK.Objects.Server In SolneZa.SDK.Objects.Server.GetServers()
                ServerList(ServersGameServerDedicatedServer).Items.Add(New System.Web.UI.WebControls.ListItem(server.Name, CStr(server.ServerId)))
                ServerList(ServersVoiceServerDedicatedServer).Items.Add(New System.Web.UI.WebControls.ListItem(server.Name, CStr(server.ServerId)))
            Next
            For Each list As System.Web.UI.WebControls.DropDownList In {DropDownListGameServerStartup, DropDownListVoiceServerStartup}
                For Each startup As SolneZa.SDK.Objects.ServiceStartup In [Enum].GetValues(GetType(SolneZa.SDK.Objects.ServiceStartup))
                    list.Items.Add(New System.Web.UI.WebControls.ListItem(startup.ToString(), CStr(CInt(startup))))
                Next
            Next
            For Each list As System.Web.UI.WebControls.DropDownList In {DropDownListGameServerPriority, DropDownListVoiceServerPriority}
                For Each priority As ProcessPriorityClass In [Enum].GetValues(GetType(ProcessPriorityClass))
                    list.Items.Add(New System.Web.UI.WebControls.ListItem(priority.ToString(), CStr(CInt(priority))))
                Next
                list.SelectedValue = CStr(CInt(ProcessPriorityClass.Normal))
            Next
            TRGameLicenseAgreement.Visible = False
            TRVoiceLicenseAgreement.Visible = False
            RadioButtonExistingUser.Checked = True
            RadioButtonCreateNow.Checked = True
            RadioButtonDontDelete.Checked = True
            CheckBoxGameServerAutomaticPort.Checked = True
            CheckBoxVoiceServerAutomaticPort.Checked = True
            UsersOwner.DataBind()
        Catch ex As Exception
            ToolBarCommand.GetMessage(TabToolBar1)?.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Shared Function ServerList(selection As System.Web.UI.Control) As SolneZa.SDK.Web.UI.AdvancedDropDownList
        Return CType(selection, Web.Base.ServerSelection).DropDownList
    End Function

    Private Shared Function SelectedId(value As String) As Integer
        Return If(String.IsNullOrEmpty(value), 0, CInt(value))
    End Function

    ''' <summary>The chosen server's games (or voice servers) and addresses.</summary>
    Private Sub ShowServer(selection As System.Web.UI.Control, games As System.Web.UI.WebControls.DropDownList, showHidden As System.Web.UI.WebControls.CheckBox, ips As System.Web.UI.WebControls.DropDownList, voice As Boolean)
        games.Items.Clear()
        ips.Items.Clear()
        Dim serverId As Integer = SelectedId(ServerList(selection).SelectedValue)
        If serverId = 0 Then Return
        Try
            For Each ip As SolneZa.SDK.Objects.ServerIp In SolneZa.SDK.Objects.ServerIp.GetIps(serverId)
                ips.Items.Add(ip.IpAddress)
            Next
            Dim server As New Server(serverId)
            games.DataSource = If(voice, server.GetAvailableVoiceServers(showHidden.Checked), server.GetAvailableGameServers(showHidden.Checked))
            games.DataBind()
            ' A game server is created without a voice server unless one is chosen.
            If voice Then games.Items.Insert(0, New System.Web.UI.WebControls.ListItem(String.Empty, String.Empty))
        Catch ex As Exception
            ToolBarCommand.GetMessage(TabToolBar1)?.ShowErrorMessage(ex)
        End Try
    End Sub

    Protected Sub CheckBoxShowHiddenServers_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBoxShowHiddenGameServers.CheckedChanged, CheckBoxShowHiddenVoiceServers.CheckedChanged
        If sender Is CheckBoxShowHiddenGameServers Then
            ShowServer(ServersGameServerDedicatedServer, DropDownListGameServers, CheckBoxShowHiddenGameServers, DropDownListGameServerIps, False)
        Else
            ShowServer(ServersVoiceServerDedicatedServer, DropDownListVoiceServers, CheckBoxShowHiddenVoiceServers, DropDownListVoiceServerIps, True)
        End If
    End Sub

    ''' <summary>A game with a download licence asks for it to be accepted; its default slots are offered.</summary>
    Protected Sub DropDownListServers_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownListGameServers.SelectedIndexChanged, DropDownListVoiceServers.SelectedIndexChanged
        Dim voice As Boolean = sender Is DropDownListVoiceServers
        Dim gameId As Integer = SelectedId(CType(sender, System.Web.UI.WebControls.DropDownList).SelectedValue)
        If gameId = 0 Then Return
        Dim game As New Game(gameId)
        CType(If(voice, TRVoiceLicenseAgreement, TRGameLicenseAgreement), System.Web.UI.Control).Visible = game.Paths.ExternalDownloadLicense <> String.Empty
        CType(If(voice, HyperLinkVoiceLicenseAgreement, HyperLinkGameLicenseAgreement), System.Web.UI.WebControls.HyperLink).NavigateUrl = game.Paths.ExternalDownloadLicense
        CType(If(voice, NumericTextBoxVoiceServerSlots, NumericTextBoxGameServerSlots), SolneZa.SDK.Web.UI.NumericTextBox).Value = game.DefaultSlots
    End Sub

    Protected Sub CheckBoxAutomaticPort_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBoxGameServerAutomaticPort.CheckedChanged, CheckBoxVoiceServerAutomaticPort.CheckedChanged
        NumericTextBoxGameServerPort.Enabled = Not CheckBoxGameServerAutomaticPort.Checked
        NumericTextBoxVoiceServerPort.Enabled = Not CheckBoxVoiceServerAutomaticPort.Checked
    End Sub

    ''' <summary>
    ''' The create information of one server (the create job's fields: owner, game, server, IP,
    ''' port, slots and the service's settings); refuses a field left empty and slots outside the
    ''' game's range.
    ''' </summary>
    Private Function CreateInfo(ownerId As Integer, games As System.Web.UI.WebControls.DropDownList, gameLabel As System.Web.UI.WebControls.Label, selection As System.Web.UI.Control,
                                ips As System.Web.UI.WebControls.DropDownList, ipLabel As System.Web.UI.WebControls.Label, port As SolneZa.SDK.Web.UI.NumericTextBox, automaticPort As System.Web.UI.WebControls.CheckBox,
                                slots As SolneZa.SDK.Web.UI.NumericTextBox, slotsLabel As System.Web.UI.WebControls.Label, minSlots As System.Web.UI.Control, maxSlots As System.Web.UI.Control,
                                isPrivate As System.Web.UI.WebControls.CheckBox, startup As System.Web.UI.WebControls.DropDownList, priority As System.Web.UI.WebControls.DropDownList,
                                branded As System.Web.UI.WebControls.CheckBox, startAfter As System.Web.UI.WebControls.CheckBox, billingId As System.Web.UI.WebControls.TextBox,
                                package As System.Web.UI.WebControls.DropDownList, licenceRow As System.Web.UI.Control, licence As System.Web.UI.WebControls.CheckBox) As GameHostingCreateInfo
        Dim info As New GameHostingCreateInfo()
        info.UserId = ownerId
        info.GameId = SelectedId(games.SelectedValue)
        If info.GameId = 0 Then Throw New ArgumentException(gameLabel.Text, games.ID)
        info.ServerId = SelectedId(ServerList(selection).SelectedValue)
        If info.ServerId = 0 Then Throw New ArgumentException(gameLabel.Text, selection.ID)
        info.IpAddress = ips.SelectedValue
        If String.IsNullOrEmpty(info.IpAddress) Then Throw New ArgumentException(ipLabel.Text, ips.ID)
        If licenceRow.Visible AndAlso Not licence.Checked Then Throw New ArgumentException(gameLabel.Text, licence.ID)
        Dim game As New Game(info.GameId)
        info.Slots = CInt(slots.Value.GetValueOrDefault())
        minSlots.Visible = info.Slots < Math.Max(game.MinSlots, 1)
        maxSlots.Visible = game.MaxSlots > 0 AndAlso info.Slots > game.MaxSlots
        If minSlots.Visible OrElse maxSlots.Visible Then Throw New ArgumentOutOfRangeException(slots.ID, info.Slots, slotsLabel.Text)
        info.AutomaticPort = automaticPort.Checked
        info.Port = If(automaticPort.Checked OrElse Not port.Value.HasValue, -1, CInt(port.Value))
        info.Private = isPrivate.Checked
        info.StartUp = CType(SelectedId(startup.SelectedValue), SolneZa.SDK.Objects.ServiceStartup)
        info.Priority = CType(SelectedId(priority.SelectedValue), ProcessPriorityClass)
        info.Affinity = -1
        info.NumaNode = -1
        info.Branded = branded.Checked
        info.StartAfterCreated = startAfter.Checked
        info.BillingId = billingId.Text.Trim()
        info.UserPackageId = SelectedId(package.SelectedValue)
        info.CreatedBy = If(SolneZa.SDK.Session.IsAuthenticated(), SolneZa.SDK.Session.GetCurrentUser().UserId, 0)
        info.ScheduleDelete = RadioButtonDeleteTime.Checked
        If info.ScheduleDelete Then info.DeleteTimeUtc = ServiceTasks.SelectedTime(CType(DateTimeDeletionTime, System.Web.UI.Control)).ToUniversalTime()
        info.DeleteOwner = CheckBoxDeleteOwner.Checked
        Return info
    End Function

    ''' <summary>Schedules the create job of the game server and, when chosen, of the voice server.</summary>
    Protected Sub CreateServices()
        Dim message As SolneZa.SDK.Web.UI.Message = ToolBarCommand.GetMessage(TabToolBar1)
        Try
            Dim ownerId As Integer = CInt(CObj(UsersOwner).SelectedValue)
            If ownerId = 0 Then Throw New ArgumentException(LabelServiceOwner.Text, UsersOwner.ID)
            Dim steps As New List(Of Tuple(Of String, Object, Integer))
            Dim gameInfo As GameHostingCreateInfo = CreateInfo(ownerId, DropDownListGameServers, LabelGameServer, ServersGameServerDedicatedServer, DropDownListGameServerIps, LabelGameServerIp,
                NumericTextBoxGameServerPort, CheckBoxGameServerAutomaticPort, NumericTextBoxGameServerSlots, LabelGameServerSlots, LabelGameServerMinSlotsReminder, LabelGameServerMaxSlotsReminder,
                CheckBoxGameServerPrivate, DropDownListGameServerStartup, DropDownListGameServerPriority, CheckBoxGameServerBranded, CheckBoxStartGameServerAfterCreation, TextBoxGameServerBillingId,
                DropDownListGameServerPackage, TRGameLicenseAgreement, CheckBoxGameLicenseAgreement)
            steps.Add(Tuple.Create("CreateGameServer", CObj(gameInfo), gameInfo.ServerId))
            If RadioButtonCreateOtherVoiceServer.Checked AndAlso DropDownListVoiceServers.SelectedValue <> String.Empty Then
                Dim voiceInfo As GameHostingCreateInfo = CreateInfo(ownerId, DropDownListVoiceServers, LabelVoiceServer, ServersVoiceServerDedicatedServer, DropDownListVoiceServerIps, LabelVoiceServerIp,
                    NumericTextBoxVoiceServerPort, CheckBoxVoiceServerAutomaticPort, NumericTextBoxVoiceServerSlots, LabelVoiceServerSlots, LabelVoiceServerMinSlotsReminder, LabelVoiceServerMaxSlotsReminder,
                    CheckBoxVoiceServerPrivate, DropDownListVoiceServerStartup, DropDownListVoiceServerPriority, CheckBoxVoiceServerBranded, CheckBoxStartVoiceServerAfterCreation, TextBoxVoiceServerBillingId,
                    DropDownListVoiceServerPackage, TRVoiceLicenseAgreement, CheckBoxVoiceLicenseAgreement)
                steps.Add(Tuple.Create("CreateGameServer", CObj(voiceInfo), voiceInfo.ServerId))
            End If
            Dim createTime As Date = If(RadioButtonCreateTime.Checked, ServiceTasks.SelectedTime(CType(DateTimeCreationTime, System.Web.UI.Control)), Date.Now)
            Dim task As SolneZa.TaskScheduler.SDK.Objects.Task = ServiceTasks.ScheduleTask(ownerId, DropDownListGameServers.SelectedItem.Text, GetType(SolneZa.SDK.Objects.User).ToString(), CStr(ownerId), createTime, steps.ToArray())
            Response.Redirect(String.Format("~/Interface/TaskScheduler/TaskStatusPopup.aspx?taskid={0}", task.TaskId), False)
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
