' Provisions a TeamSpeak virtual server for an automation step and records it in the database. The
' step resolves the owning user and fills in default settings. It finds or uses a port, creates
' the remote service, saves a TeamSpeakService row and applies version-specific settings. It then
' prepares creation emails, optionally attaches the service to a pending or new deletion task,
' sets up port forwarding and post-create scripts, and returns the results as an XML response. A
' Finally block removes the remote service and any unsaved row when the step did not reach its
' success point, and it always releases the TeamSpeak connection.
Imports SolneZa.GameHosting.SDK.Automation
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.GameHosting.SDK.TeamSpeak
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scripting
Imports SolneZa.TaskScheduler.ModuleApi
Imports SolneZa.TaskScheduler.SDK.Objects

Partial Public Class AutomationProcesses
    Inherits SolneZa.TaskScheduler.ModuleApi.StepBase

    ''' <summary>
    ''' Server this step runs on; it becomes the target of any deletion task created here and is
    ''' reused as the forwarding source when the source service lives on the same server.
    ''' </summary>
    Private _objServer As SolneZa.GameHosting.SDK.Objects.Server
    ''' <summary>
    ''' Mirrors the percentage last passed to WriteLog or UpdateProgress, rising from 30 to 100 as
    ''' the creation advances.
    ''' </summary>
    Private _nPercentComplete As Short

#Region " Create "

    ''' <summary>
    ''' Creates a new voice service.
    ''' </summary>
    ''' <param name="gameHostingCreateInfo">The gamehosting creation information.</param>
    Private Sub CreateTeamSpeakService(ByVal gameHostingCreateInfo As GameHostingCreateInfo)
        ' If everything is successful this will be set to false. If not it will remove the partial server.
        Dim bDeploymentCancelled As Boolean = True

        ' The port number we will be using for this service.
        Dim nPort As Integer = 0

        ' The teamspeak connection we will be using.
        Dim Connection As TeamSpeakServerConnection = Nothing

        ' Create a placeholder for the new TeamSpeak service object.
        Dim Service As SolneZa.GameHosting.SDK.TeamSpeak.TeamSpeakService = Nothing
        ' Declared outside the Try so the Finally block can delete a row that was never stored;
        ' Service above is kept out for the same reason so the remote virtual server can be
        ' removed.
        Dim gameService As SolneZa.GameHosting.SDK.Objects.TeamSpeakService = Nothing

        ' Any exception from here on leaves bDeploymentCancelled True until it is cleared after
        ' the emails are prepared, so the Finally block rolls back only failures from the earlier
        ' steps.
        Try

            ' TeamSpeak server information.
            Dim TeamSpeakServer As New SolneZa.GameHosting.SDK.Objects.TeamSpeakServer(gameHostingCreateInfo.ServerId)

            ' Used to hold Xml based fields.
            Dim xmlMiscField As XmlField = New XmlField(gameHostingCreateInfo.Variables)

            ' Set any defaults that will be needed for the custom variables.
            If xmlMiscField.GetValue("name") Is Nothing Then
                ' Name, welcome message and password default to empty strings, while the web post
                ' URLs, codecs and quotas below fall back to the TeamSpeak server's own values;
                ' every key used later is therefore present before it is read with CStr.
                xmlMiscField.SetValue("name", String.Empty)
            End If

            ' An empty welcome message is later skipped entirely, so the service keeps whatever
            ' default the TeamSpeak server gives it.
            If xmlMiscField.GetValue("welcomemsg") Is Nothing Then
                xmlMiscField.SetValue("welcomemsg", String.Empty)
            End If

            ' The password is applied to the service only for private services, but it is always
            ' copied into SavedPassword on the database row.
            If xmlMiscField.GetValue("password") Is Nothing Then
                xmlMiscField.SetValue("password", String.Empty)
            End If

            ' Each of these defaults is applied only when the key is absent, so a caller-supplied
            ' value, even an empty one, is kept.
            If (xmlMiscField.GetValue("webpostlinkurl") Is Nothing) Then
                xmlMiscField.SetValue("webpostlinkurl", TeamSpeakServer.WebPostLinkUrl)
            End If

            If xmlMiscField.GetValue("webpostposturl") Is Nothing Then
                xmlMiscField.SetValue("webpostposturl", TeamSpeakServer.WebPostPostUrl)
            End If

            If (xmlMiscField.GetValue("codecs") Is Nothing) Then
                xmlMiscField.SetValue("codecs", TeamSpeakServer.Codecs)
            End If

            ' Quotas are stored as strings because XmlField values are read back with CStr when
            ' the TeamSpeak 3 settings are applied.
            If (xmlMiscField.GetValue("uploadquota") Is Nothing) Then
                xmlMiscField.SetValue("uploadquota", TeamSpeakServer.UploadQuota.ToString())
            End If

            If (xmlMiscField.GetValue("downloadquota") Is Nothing) Then
                xmlMiscField.SetValue("downloadquota", TeamSpeakServer.DownloadQuota.ToString())
            End If

            ' Establish the user this plugin will be working with.
            Dim User As New SolneZa.SDK.Objects.User()
            ' Collects every value returned to later task steps; it is serialized once, through
            ' SetResponse, near the end.
            Dim xmlResponseField As New XmlField()

            ' A UserId of 0 means an earlier step created the user, so the id is taken from that
            ' step's "userid" response. It is written back into the create info for later use and
            ' echoed in this step's response so that further steps can read it too.
            If gameHostingCreateInfo.UserId = 0 Then
                Dim PreviousStepResponse As New XmlField(Arguments.PreviousStepResponse)
                User.UserId = CInt(PreviousStepResponse.GetValue("userid"))
                gameHostingCreateInfo.UserId = User.UserId
                xmlResponseField.SetValue("userid", User.UserId)
            Else
                User.UserId = gameHostingCreateInfo.UserId
            End If

            ' Creation stops before any remote work if the user record cannot be loaded.
            If Not User.Find() Then
                Throw New NotImplementedException(SolneZa.SDK.Resources.Objects.User.Message_NotFoundFormat(User.UserId))
            End If

            ' Update the TeamSpeak Connection
            Connection = TeamSpeakServer.GetConnection()

            ' Write an update to the log to let the user know what is happening.
            WriteLog(Resources.AutomationProcesses.Message_CreatingTeamSpeakServiceFormat(User.UserName, TeamSpeakServer.Hostname), 30)
            ' The percentage is also passed to WriteLog, so the log entry and the progress value
            ' agree.
            _nPercentComplete = 30

            ' Find the starting port.
            nPort = TeamSpeakServer.StartPort

            ' Check to see if autoport or not.
            If (gameHostingCreateInfo.AutomaticPort) Then

                ' Walks ports upward from StartPort. A port already recorded for this TeamSpeak
                ' server in the database is skipped without contacting the server, and a port the
                ' server rejects for another reason is also skipped. For example, with StartPort
                ' 8767 and TelnetPort 8768, a failure on 8767 moves straight to 8769.
                Do

                    ' Search for a avaliable port.
                    Dim TempService As New SolneZa.GameHosting.SDK.Objects.TeamSpeakService() With {.TeamSpeakId = TeamSpeakServer.TeamSpeakId, .Port = nPort}

                    ' TempService.Find succeeds only when a row already uses this TeamSpeakId and
                    ' port, so CreateService is tried only on ports the database considers free.
                    If (Not TempService.Find()) Then

                        ' If a new teamspeak service is able to be created, then we assigned the port number. IF the createservice does not work then ignore the error.
                        Try
                            ' On the first success Service becomes non-Nothing and the loop exits
                            ' with nPort holding the port that was used.
                            Service = Connection.CreateService(nPort)
                        Catch ex As TeamSpeakException

                            ' If the service already exists or there is no avaliable virtual servers on the teamspeak server, throw the error.
                            If ex.ErrorId = 2816 Or ex.ErrorId = 2817 Then
                                ' These two error ids end the search at once and propagate to the
                                ' Finally block. Every other exception is swallowed, and the loop
                                ' simply tries the next port.
                                Throw
                            End If
                        Catch
                            ' Do nothing.

                        End Try

                        ' Service is assigned only by a successful CreateService, so a value here
                        ' always belongs to the current nPort.
                        If Service IsNot Nothing Then
                            Exit Do
                        End If

                    End If

                    ' Increment the counter by 1.
                    nPort = nPort + 1

                    ' Keeps the service off the server's telnet and web ports by stepping one
                    ' further when the next candidate equals either of them.
                    If nPort = TeamSpeakServer.TelnetPort Or nPort = TeamSpeakServer.WebPort Then
                        nPort = nPort + 1
                    End If

                Loop While nPort <= 65535

                ' If the maxport is reached and no virtual servers could be created, inform the user.
                If Service Is Nothing Then
                    ' Reached when nPort passed 65535 without a successful CreateService.
                    Throw New Exception("Could create virtual server. Maximum port has been reached")
                End If

            Else

                ' Get the port number specified by the user. 
                nPort = gameHostingCreateInfo.Port

                ' Create the teamspeak service.
                Service = Connection.CreateService(nPort)

                ' With a caller-chosen port there is no retry; a failed creation aborts the step
                ' and triggers the rollback.
                If Service Is Nothing Then
                    Throw New Exception("Could not create a new virtual server on port " & nPort)
                End If

            End If

            ' Update the progress.
            _nPercentComplete = 50
            ' The database row is built only after the remote service exists, so the port stored
            ' below is the one actually in use.
            UpdateProgress(50)

            gameService = New SolneZa.GameHosting.SDK.Objects.TeamSpeakService()

            ' A package id of 0 means custom billing and skips this check. Any positive id must
            ' refer to an active package, otherwise the remote service just created is rolled
            ' back.
            If gameHostingCreateInfo.UserPackageId > 0 Then
                Dim Package As New SolneZa.SDK.Objects.UserPackage(gameHostingCreateInfo.UserPackageId)

                If Package.Status <> SolneZa.SDK.Objects.PackageStatus.Active Then
                    Throw New Exception(Resources.AutomationProcesses.Message_PackageIsNotActive)
                End If
            End If

            ' Setup the service in the database.
            gameService.UserPackageId = gameHostingCreateInfo.UserPackageId
            ' ServerId from the create info is the TeamSpeak server's id, which is also the id
            ' that TeamSpeakServer was loaded with above.
            gameService.TeamSpeakId = gameHostingCreateInfo.ServerId
            gameService.UserId = User.UserId
            gameService.Port = nPort
            gameService.Private = gameHostingCreateInfo.Private
            ' SavedSlots and SavedPassword keep the requested values on the row alongside the
            ' settings applied to the live service below.
            gameService.Enabled = True

            ' Slots saved for later.
            gameService.SavedSlots = gameHostingCreateInfo.Slots

            ' If payment source is defined: save payment source to newly created service.
            If Not String.IsNullOrEmpty(gameHostingCreateInfo.BillingId) Then
                ' When BillingId is empty, neither the billing id nor the billing status is set
                ' here.
                gameService.BillingId = gameHostingCreateInfo.BillingId
                gameService.BillingStatus = SolneZa.SDK.Objects.BillingStatus.Active
            End If

            ' Service password saved for later.
            gameService.SavedPassword = CStr(xmlMiscField.GetValue("password"))

            ' Save the service object to the database.
            gameService.Save()

            ' Waits two seconds and then reloads the saved row with Find. The result of the reload
            ' is not checked.
            Threading.Thread.Sleep(2000)
            gameService.Find()

            ' Update the progress.
            _nPercentComplete = 60
            UpdateProgress(60)

            ' From here on the settings go to the live virtual server rather than to the database
            ' row.
            Service.Slots = gameHostingCreateInfo.Slots
            Service.Name = CStr(xmlMiscField.GetValue("name"))

            ' The value "TCADefault" selects the TeamSpeak server's own welcome message; any other
            ' non-empty text is used as given.
            If Not String.IsNullOrEmpty(CStr(xmlMiscField.GetValue("welcomemsg"))) Then

                ' Don't set the welcome message if it is 'use server's'.
                If CStr(xmlMiscField.GetValue("welcomemsg")).Equals("TCADefault") Then
                    Service.WelcomeMessage = TeamSpeakServer.WelcomeMessage

                Else
                    Service.WelcomeMessage = CStr(xmlMiscField.GetValue("welcomemsg"))

                End If
            End If

            ' A public service gets no password here, even if one was supplied in the variables.
            If gameHostingCreateInfo.Private Then
                Service.SetPassword(CStr(xmlMiscField.GetValue("password")))
            End If

            ' Settings depend on the version reported by the live connection. A version other than
            ' TeamSpeak 2 or 3 gets neither block.
            Select Case CType(Service.Connection.TeamspeakVersion, TeamSpeakVersions)
                Case TeamSpeakVersions.TeamSpeak2

                    ' Codecs are held as a flags value of TeamSpeakCodecs. The loop below writes
                    ' an enable setting for every name in the enum, so codecs left out of the
                    ' value are explicitly switched off rather than left unchanged.
                    Dim newTeamspeakCodec As TeamSpeakCodecs = CType(xmlMiscField.GetValue("codecs"), TeamSpeakCodecs)

                    ' For example, a value combining two flags writes "1" for those two names and
                    ' "0" for every other name in the enum.
                    For Each codec As String In System.Enum.GetNames(GetType(TeamSpeakCodecs))
                        Dim codecVal As TeamSpeakCodecs = CType(SolneZa.SDK.Misc.Strings.StringToEnum(codec, GetType(TeamSpeakCodecs)), TeamSpeakCodecs)
                        If SolneZa.SDK.Misc.Flags.ContainsFlag(newTeamspeakCodec, codecVal) Then
                            Service.SetSetting(String.Format("codec_{0}_enable ", codec.ToLower()), "1")
                        Else
                            Service.SetSetting(String.Format("codec_{0}_enable ", codec.ToLower()), "0")
                        End If
                    Next

                    Service.WebPostLinkUrl = CStr(xmlMiscField.GetValue("webpostlinkurl"))
                    Service.WebPostPostUrl = CStr(xmlMiscField.GetValue("webpostposturl"))

                    ' On TeamSpeak 2 the panel user also becomes the server admin, using the same
                    ' user name and password as the account.
                    Dim serverAdmin As New TeamSpeakUser(Service) With {
                       .ServerAdmin = True,
                       .Name = User.UserName,
                       .Password = User.Password
                    }
                    serverAdmin.Save()

                ' TeamSpeak 3 receives only the upload and download quotas, using the string
                ' values set as defaults above.
                Case TeamSpeakVersions.TeamSpeak3
                    Service.SetSetting(SettingNames.Ts3UploadQuota, CStr(xmlMiscField.GetValue("uploadquota")))
                    Service.SetSetting(SettingNames.Ts3DownloadQuota, CStr(xmlMiscField.GetValue("downloadquota")))

            End Select

            ' Update the progress.
            _nPercentComplete = 70
            UpdateProgress(70)

            'Emails
            ScriptingUtility = New ScriptUtility(New SolneZa.SDK.Objects.ObjectList(New SolneZa.SDK.Objects.ObjectBase() {TeamSpeakServer, gameService, User}))

            ' The variable name comes from the argument's runtime type; for an instance of
            ' GameHostingCreateInfo itself it is "args_GameHostingCreateInfo".
            ScriptingUtility.ScriptEngineManager.AddVariable($"args_{gameHostingCreateInfo.[GetType]().Name}", gameHostingCreateInfo)
            ScriptingUtility.ScriptEngineManager.AddVariable("automationObject", Me)

            ' Prepared messages are returned in the step response under the Emails token and are
            ' not sent from this method.
            Dim emailResponse As New List(Of SolneZa.SDK.Mail.MailMessage)

            ' Both branches load the creation template for the user's owner, with template 3 for a
            ' TeamSpeak 2 server and 4 otherwise. They differ only in the final flag passed to
            ' ProcessDynamicMailTemplate.
            If gameService.UserPackageId = 0 Then

                'CUSTOM BILLING
                Dim NewTeamSpeakCustomMailTemplate As New SolneZa.SDK.Objects.CustomMailTemplate(TeamSpeakCreationMailTemplate, If(TeamSpeakServer.Version = TeamSpeakVersions.TeamSpeak2, 3, 4), User.OwnerId)
                Dim NewTeamSpeakCustomMailTemplateInner As SolneZa.SDK.Mail.MailTemplate = NewTeamSpeakCustomMailTemplate.Template

                'SEND CREATION EMAIL
                If NewTeamSpeakCustomMailTemplate.Enabled And NewTeamSpeakCustomMailTemplateInner.IsValid() Then
                    Dim NewTeamSpeakMailTemplateVendor As New SolneZa.SDK.Mail.CompanyInfo(NewTeamSpeakCustomMailTemplate.UserId)
                    Dim NewTeamSpeakMailMessage As SolneZa.SDK.Mail.MailMessage = ScriptingUtility.ProcessDynamicMailTemplate(NewTeamSpeakMailTemplateVendor, Nothing, Nothing, NewTeamSpeakCustomMailTemplateInner, True)

                    NewTeamSpeakMailMessage.AddTo(User)
                    emailResponse.Add(NewTeamSpeakMailMessage)
                End If
            Else

                'NON CUSTOM BILLING
                Dim TeamSpeakCustomMailTemplate As New SolneZa.SDK.Objects.CustomMailTemplate(TeamSpeakCreationMailTemplate, If(TeamSpeakServer.Version = TeamSpeakVersions.TeamSpeak2, 3, 4), User.OwnerId)
                Dim NewTeamSpeakMailTemplateInner As SolneZa.SDK.Mail.MailTemplate = TeamSpeakCustomMailTemplate.Template

                'SEND CREATION EMAIL
                If TeamSpeakCustomMailTemplate.Enabled And NewTeamSpeakMailTemplateInner.IsValid() Then
                    Dim TeamSpeakMailTemplateVendor As New SolneZa.SDK.Mail.CompanyInfo(TeamSpeakCustomMailTemplate.UserId)
                    Dim TeamSpeakMailMessage As SolneZa.SDK.Mail.MailMessage = ScriptingUtility.ProcessDynamicMailTemplate(TeamSpeakMailTemplateVendor, Nothing, Nothing, NewTeamSpeakMailTemplateInner, False)

                    TeamSpeakMailMessage.AddTo(User)
                    emailResponse.Add(TeamSpeakMailMessage)
                End If
            End If

            ' Stores the prepared messages in the response even when the list is empty.
            xmlResponseField.SetObject(AutomationResponseTokens.Emails, emailResponse)

            ' Disconnect from the TeamSpeak service.
            Connection.Disconnect()
            ' Clearing the reference stops the Finally block from disconnecting a second time.
            Connection = Nothing

            ' Past this point the service counts as deployed. A failure in the deletion,
            ' forwarding or script steps below does not roll back the remote service or the row.
            bDeploymentCancelled = False

            ' Update the progress.
            _nPercentComplete = 80
            UpdateProgress(80)

            'Handle Delete Task
            If gameHostingCreateInfo.ScheduleDelete Then

                ' True means a new deletion task still has to be created. It is cleared only after
                ' an existing pending task has been extended and saved.
                Dim nPreviousDeleteTaskId As Boolean = True
                ' A deletion task is reused only when the previous step ran the same command, its
                ' response names a deletetaskid, and that task is still NotExecuted or Scheduled.
                If Not IsNothing(Arguments.PreviousCommand) And Not IsNothing(Arguments.PreviousStepResponse) Then
                    If Arguments.PreviousCommand.Equals(Arguments.Command) Then
                        Dim PreviousStep As XmlField = New XmlField(Arguments.PreviousStepResponse)
                        ' GetValue with a default of 0 makes a missing deletetaskid skip the reuse
                        ' path.
                        Dim nPreviousTaskId As Integer = CInt(PreviousStep.GetValue("deletetaskid", 0))
                        If nPreviousTaskId > 0 Then
                            Dim PreviousTask As New SolneZa.TaskScheduler.SDK.Objects.Task(nPreviousTaskId)
                            If PreviousTask.Status = SolneZa.TaskScheduler.ModuleApi.TaskStatus.NotExecuted Or PreviousTask.Status = SolneZa.TaskScheduler.ModuleApi.TaskStatus.Scheduled Then
                                Dim PrevoiusSteps As SolneZa.SDK.Objects.ObjectList = TaskStep.GetTaskSteps(nPreviousTaskId)
                                For Each PreviousTaskStep As TaskStep In PrevoiusSteps
                                    ' Only a step of this same module with ProcessId 2, the
                                    ' deletion process, can take the new service, and only the
                                    ' first matching step is changed.
                                    If PreviousTaskStep.ModuleId = Arguments.ModuleId And PreviousTaskStep.ProcessId.Equals(2) Then
                                        Dim currentStepArgument As Object = ObjectXml.XmlToObject(PreviousTaskStep.Arguments, GetType(GameHostingDeletionInfo))
                                        ' Arguments that cannot be read as GameHostingDeletionInfo
                                        ' are replaced with an empty instance, so the step ends up
                                        ' listing only this service.
                                        Dim currentStepArguments As GameHostingDeletionInfo = If(currentStepArgument Is Nothing, New GameHostingDeletionInfo(), CType(currentStepArgument, GameHostingDeletionInfo))
                                        If currentStepArguments.VoiceServiceIds Is Nothing Then
                                            ' ReDim with upper bound 0 creates a one-element
                                            ' array.
                                            ReDim currentStepArguments.VoiceServiceIds(0)
                                        Else
                                            ' ReDim Preserve with upper bound equal to the current
                                            ' Length adds exactly one slot; with two existing
                                            ' entries, the new entry lands at index 2.
                                            ReDim Preserve currentStepArguments.VoiceServiceIds(currentStepArguments.VoiceServiceIds.Length)
                                        End If
                                        ' Entries use the "TeamSpeakId|Port" form, the same form
                                        ' as the connectioninfo value returned at the end.
                                        currentStepArguments.VoiceServiceIds(currentStepArguments.VoiceServiceIds.Length - 1) = $"{gameService.TeamSpeakId}|{gameService.Port}"
                                        PreviousTaskStep.Arguments = ObjectXml.ObjectToXml(currentStepArguments)
                                        ' If the step cannot be saved the loop ends with the flag
                                        ' still True, so a separate deletion task is created
                                        ' instead.
                                        If Not PreviousTaskStep.Save() Then
                                            Exit For
                                        End If
                                        ' Storing the task and step ids on the row links the
                                        ' service to the deletion that will remove it.
                                        gameService.CustomFields("deletetaskid") = nPreviousTaskId
                                        gameService.CustomFields("deletetaskstepid") = PreviousTaskStep.StepId
                                        gameService.Save()
                                        WriteLog(Resources.AutomationProcesses.Message_UpdatedDeleteTaskFormat(PreviousTask.TaskId))
                                        xmlResponseField.SetValue("deletetaskid", PreviousTask.TaskId)
                                        nPreviousDeleteTaskId = False
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    End If
                End If

                ' Reached when no previous task could be reused, or when scheduled deletion was
                ' requested without an earlier matching step.
                If nPreviousDeleteTaskId Then
                    WriteDebugLog(Resources.AutomationProcesses.DebugMessage_CreatingDeletionTask)

                    ' Create a TeamSpeak deletion information instance.
                    Dim deletionInfo As New GameHostingDeletionInfo()
                    ' The new deletion step lists only this service, using the same
                    ' "TeamSpeakId|Port" format.
                    ReDim deletionInfo.VoiceServiceIds(0)
                    deletionInfo.VoiceServiceIds(0) = $"{gameService.TeamSpeakId}|{gameService.Port}"
                    deletionInfo.DeleteOwner = gameHostingCreateInfo.DeleteOwner

                    ' The owner's user id is added only when the owner is to be deleted along with
                    ' the service.
                    If deletionInfo.DeleteOwner Then
                        deletionInfo.UserId = gameService.UserId
                    End If

                    ' Setup the default task information.
                    Dim deleteTask As New TaskInfo()
                    ' The task is attributed to the user who owns the service, identified by the
                    ' User type name and the user id.
                    deleteTask.Source = GetType(SolneZa.SDK.Objects.User).ToString()
                    deleteTask.SourceId = CStr(gameService.UserId)

                    If gameHostingCreateInfo.DeleteOwner Then
                        deleteTask.DisplayName = Resources.AutomationProcesses.Message_GameAndUserDeleteTaskFormat(gameService.ConnectionInfo, User.UserName)
                    Else
                        deleteTask.DisplayName = Resources.AutomationProcesses.Message_GameDeleteTaskFormat(gameService.ConnectionInfo, User.UserName)
                    End If
                    deleteTask.CreatedBy = gameHostingCreateInfo.CreatedBy
                    deleteTask.RunOnceAt = gameHostingCreateInfo.DeleteTimeUtc

                    ' Add a step for each voice server selected.
                    deleteTask.AddStep(New StepInfo() With {
                            .ModuleId = MyBase.Arguments.ModuleId,
                            .ProcessId = 2,
                            .ServerId = CInt(Me._objServer.ServerId),
                            .Arguments = ObjectXml.ObjectToXml(deletionInfo)
                        })

                    ' Create the task.
                    Dim moduleCommands As New ModuleCommands()
                    ' The task is created on the server this step runs on, and the returned
                    ' TaskInfo carries the new TaskId.
                    deleteTask = deleteTask.CreateTask(CType(Me._objServer, SolneZa.SDK.Objects.Server))
                    gameService.CustomFields("deletetaskid") = deleteTask.TaskId
                    ' The new task holds a single step, so its step id is recorded as 1.
                    gameService.CustomFields("deletetaskstepid") = 1
                    gameService.Save()
                    If gameHostingCreateInfo.DeleteOwner Then
                        WriteLog(Resources.AutomationProcesses.Message_CreatedDeleteTaskDeleteUserFormat(deleteTask.TaskId, User.UserName), 90)
                    Else
                        WriteLog(Resources.AutomationProcesses.Message_CreatedDeleteTaskFormat(deleteTask.TaskId), 90)
                    End If
                End If
            End If

            ' Update the progress.
            UpdateProgress(95)
            _nPercentComplete = 95

            ' Update forwarding if needed.
            If TeamSpeakServer.ServiceId > 0 Then
                ' Port forwarding and post-create scripts run only when the TeamSpeak server is
                ' linked to a service record.
                Dim QuerySourceService As New SolneZa.SDK.Objects.Service()
                QuerySourceService.ServiceId = TeamSpeakServer.ServiceId

                If QuerySourceService.Find() Then

                    Dim SourceServer As SolneZa.SDK.Objects.Server
                    ' Uses the current server object directly when the linked service lives on it,
                    ' and the server cache otherwise.
                    If QuerySourceService.ServerId = _objServer.ServerId Then
                        SourceServer = Me._objServer
                    Else
                        SourceServer = SolneZa.SDK.Objects.Server.GetServerFromCache(QuerySourceService.ServerId)
                    End If

                    ' Opens a UDP port map for the new service's port only on servers with uPnP
                    ' forwarding enabled.
                    If SourceServer.uPnPPortForwardingEnabled Then
                        WriteLog(Resources.AutomationProcesses.Message_CreatingTeamSpeakPortMap, 98)
                        _nPercentComplete = 98
                        SourceServer.FirewallService.uPnPCreatePortMap(Service.Port, SolneZa.SDK.Web.References.Firewall.IpProtocol.UDP)
                    End If
                End If

                ' The scripts run on the server that hosts the linked service.
                Dim QueryDestinationServer As New SolneZa.GameHosting.SDK.Objects.Server()
                QueryDestinationServer.ServerId = QuerySourceService.ServerId

                If QueryDestinationServer.Find() Then
                    For Each Script As SolneZa.GameHosting.SDK.Objects.GlobalGameScript In SolneZa.GameHosting.SDK.Objects.GlobalGameScript.GetGlobalGameScripts()
                        ' Only global scripts bound to the AfterTeamSpeakCreate event run here, in
                        ' the order GetGlobalGameScripts returns them.
                        If Script.ServiceEvent = SolneZa.GameHosting.SDK.Objects.ServiceEvent.AfterTeamSpeakCreate Then
                            ' The port is passed as JSON text; for port 9987 the variable value is
                            ' the string 9987.
                            Dim variables As New SolneZa.SDK.Web.References.ServerUtilities.JsonSerializedScriptVariable() With {
                                .Name = "VoicePort",
                                .Value = Newtonsoft.Json.JsonConvert.SerializeObject(Service.Port)
                            }
                            QueryDestinationServer.ServerUtilitiesService.ExecuteScript(Script.ScriptContents, Script.ScriptEngineId, New SolneZa.SDK.Web.References.ServerUtilities.JsonSerializedScriptVariable() {variables})
                        End If
                    Next
                End If
            End If

            ' The value is stored in UTC.
            TeamSpeakServer.LastServiceCreationUtc = Now.ToUniversalTime()

            ' Update the progress.
            UpdateProgress(100)
            _nPercentComplete = 100

            ' Return with the new service id in the step, if any other plugins need it.
            xmlResponseField.SetValue("serviceid", gameService.TeamSpeakId)
            ' For TeamSpeakId 5 and port 9987, these values are "9987", "5|9987" and
            ' "/teamspeak?ServerId=5&Port=9987". The "serviceid" value above carries the TeamSpeak
            ' server id rather than a separate service id.
            xmlResponseField.SetValue("VoicePort", gameService.Port)
            xmlResponseField.SetValue("connectioninfo", $"{gameService.TeamSpeakId}|{gameService.Port}")
            xmlResponseField.SetValue("postscriptaddress", String.Format("/teamspeak?ServerId={0}&Port={1}", gameService.TeamSpeakId, gameService.Port))

            ' The response is set only on success, so a failed step returns no user id, emails or
            ' connection details.
            SetResponse(xmlResponseField.ToString())
            bDeploymentCancelled = False
        Finally

            ' True only when an exception left the Try before the success point above.
            If bDeploymentCancelled Then

                ' Update the logs before proceeding.
                WriteDebugLog(Resources.AutomationProcesses.DebugMessage_ErrorOccurredFormat("The enabled option was disabled in the base object instance and the voice service was not created."))

                ' Removes the virtual server from the TeamSpeak server so that no remote service
                ' is left without a database record.
                If Service IsNot Nothing Then
                    Service.Delete()
                End If

                ' Only a row whose RowStatus is still New or NewModified is deleted. A row that is
                ' already stored is left in place, and its remote service is still removed above.
                If gameService IsNot Nothing AndAlso (gameService.RowStatus = SolneZa.SDK.Objects.RowStatus.[New] Or gameService.RowStatus = SolneZa.SDK.Objects.RowStatus.NewModified) Then
                    gameService.Delete(False)
                End If
            End If

            ' Runs on every exit, so a connection that is still open after an early failure is
            ' always closed.
            If Connection IsNot Nothing Then
                Connection.Disconnect()
                Connection = Nothing
            End If
        End Try
    End Sub

#End Region

End Class
