' Maps each row of the game script table, keyed by game id plus script id, to typed properties,
' and supplies shared queries and runners for those scripts. Flags are kept as 0/1 integer columns
' and enums as their integer values, all through ObjectBase's SetValue and Get…Value calls.
' GetStandardScripts and the mod and update queries build ObjectLists, which ExecuteEventScripts
' or ExecuteScripts then filter by event or id and by operating system before passing each script
' body to the ScriptEngineManager. Saving or deleting a script clears the GameWebConsole cache,
' and Delete also removes the script's markup rows.
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scripting

Namespace Objects

#Region "Game Script"

    Public Class GameScript
        Inherits SolneZa.SDK.Objects.ObjectBase

        ''' <summary>
        ''' Sets up an empty, unsaved row. The -1 key values act as "not set" markers, so
        ''' ValidateKeys rejects the object until real ids are assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            MyBase.TableName = "avail_game_script"
            MyBase.KeyColumns = "game_id,script_id".Split(",")

            ' default values
            SetValue("game_id", -1)
            SetValue("script_id", -1)

            ' default sort
            MyBase.AdvancedSort.Add("event")
            ' Lists sort by event first, then execution_order, then description. Where a list uses
            ' this sort, the scripts of one event come out grouped and in their execution order.
            MyBase.AdvancedSort.Add("execution_order")
            MyBase.AdvancedSort.Add("description")

            Me.RowStatus = SolneZa.SDK.Objects.RowStatus.[New]
            ' Object-list caching is on only inside a web request that has no reloadCache query
            ' value; any non-empty reloadCache turns it off. IsWebEnvironment is checked first
            ' through AndAlso, so HttpContext.Current is never read outside the web.
            MyBase.EnableCacheForObjectList = SolneZa.SDK.Utility.IsWebEnvironment() AndAlso String.IsNullOrEmpty(System.Web.HttpContext.Current.Request.QueryString("reloadCache"))
        End Sub

        ''' <summary>
        ''' The loading constructor. ValidateKeys throws ArgumentOutOfRangeException for ids of zero
        ''' or less before any database lookup, and a key with no stored row throws the not-found
        ''' message.
        ''' </summary>
        Public Sub New(gameId As Integer, scriptId As Integer)
            Me.New()
            SetValue("game_id", gameId)
            SetValue("script_id", scriptId)
            Me.ValidateKeys()

            ' find the object by its keys
            If Me.Find() = False Then
                Throw New Exception(Resources.Objects.GameScript.Message_NotFoundFormat(gameId, scriptId))
            End If
        End Sub

        Public Property GameId() As Integer
            Get
                ' A missing value reads as -1, the same marker the constructor sets, so it fails
                ' ValidateKeys.
                Return MyBase.GetIntegerValue("game_id", -1)
            End Get
            Set(ByVal value As Integer)
                MyBase.SetValue("game_id", value)
            End Set
        End Property

        Public Property ScriptId() As Integer
            Get
                Return MyBase.GetIntegerValue("script_id", -1)
            End Get
            Set(ByVal value As Integer)
                MyBase.SetValue("script_id", value)
            End Set
        End Property

        Public Property ModId() As Integer
            Get
                Return MyBase.GetIntegerValue("mod_id")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException("ModId")
                MyBase.SetValue("mod_id", value)
            End Set
        End Property

        Public Property UpdateId() As Integer
            Get
                Return MyBase.GetIntegerValue("update_id")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException("UpdateId")
                MyBase.SetValue("update_id", value)
            End Set
        End Property

        Public Property OperatingSystem() As SolneZa.SDK.Objects.OperatingSystem
            Get
                ' A missing column falls back to 1 before the integer is parsed into the enum.
                Return CInt(System.Enum.Parse(GetType(SolneZa.SDK.Objects.OperatingSystem), MyBase.GetIntegerValue("operating_system", 1).ToString))
            End Get
            Set(ByVal value As SolneZa.SDK.Objects.OperatingSystem)
                ' The enum is stored as its underlying integer, the form the getter parses back.
                Dim intValue As Integer = value
                MyBase.SetValue("operating_system", intValue)
            End Set
        End Property

        Public Property ScriptEngineId() As Integer
            Get
                ' Engine id 1 is used when unset; at run time GetScriptShortNameById turns this id
                ' into the engine name passed to SetScript.
                Return MyBase.GetIntegerValue("script_engine", 1)
            End Get
            Set(ByVal value As Integer)
                MyBase.SetValue("script_engine", value)
            End Set
        End Property

        Public Property Description() As String
            Get
                Return MyBase.GetStringValue("description")
            End Get
            Set(ByVal value As String)
                ' Description is required, so both Nothing and an empty string are rejected.
                If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException("Description")
                MyBase.SetValue("description", value)
            End Set
        End Property

        Public Property CustomPrompt() As String
            Get
                Return MyBase.GetStringValue("custom_prompt")
            End Get
            Set(ByVal value As String)
                ' Unlike Description, an empty prompt is allowed; only Nothing is rejected.
                If (value Is Nothing) Then Throw New ArgumentNullException("custom_prompt")
                MyBase.SetValue("custom_prompt", value)
            End Set
        End Property

        Public Property Name() As String
            Get
                Return MyBase.GetStringValue("name")
            End Get
            Set(ByVal value As String)
                ' Nothing is stored as an empty string rather than rejected.
                If value Is Nothing Then
                    value = String.Empty
                End If

                MyBase.SetValue("name", value)
            End Set
        End Property

        Public ReadOnly Property DescriptionWithOperatingSystem() As String
            Get
                ' For example, the description "Backup" with the OS value Any gives "Backup
                ' (Any)", because the enum's ToString yields the member name.
                Return Me.Description & " (" & Me.OperatingSystem.ToString & ")"
            End Get
        End Property

        Public Property ImageUrl() As String
            Get
                Return MyBase.GetStringValue("image_url")
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If

                MyBase.SetValue("image_url", value)
            End Set
        End Property

        Public Property PromptVariables() As Boolean
            Get
                ' Only a stored 1 reads as True; 0, a missing value or any other number reads as
                ' False.
                Return MyBase.GetIntegerValue("prompt_variables").Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("prompt_variables", IIf(value, 1, 0))
            End Set
        End Property

        Public Property ExecuteAsServiceUser() As Boolean
            Get
                Return MyBase.GetIntegerValue("run_as_service_user").Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("run_as_service_user", IIf(value, 1, 0))
            End Set
        End Property

        Public Property ScriptContents() As String
            Get
                Return MyBase.GetStringValue("script")
            End Get
            Set(ByVal value As String)
                ' An empty script body is rejected, so every saved script has contents to hand to
                ' the engine.
                If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException("ScriptContents")
                MyBase.SetValue("script", value)
            End Set
        End Property

        Public Property ServiceEvent() As ServiceEvent
            Get
                ' A missing event value falls back to 0 before it is parsed into ServiceEvent.
                Return CType(System.Enum.Parse(GetType(ServiceEvent), MyBase.GetIntegerValue("event", 0).ToString), ServiceEvent)
            End Get
            Set(ByVal value As ServiceEvent)
                Dim intValue As Integer = value
                MyBase.SetValue("event", intValue)
            End Set
        End Property

        Public Property CategoryId() As Integer
            Get
                Return MyBase.GetIntegerValue("category_id")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException("CategoryId")
                MyBase.SetValue("category_id", value)
            End Set
        End Property

        Public Property ExecutionOrder() As Integer
            Get
                Return MyBase.GetIntegerValue("execution_order", 0)
            End Get
            Set(ByVal value As Integer)
                MyBase.SetValue("execution_order", value)
            End Set
        End Property

        Public Property IgnoreErrors() As Boolean
            Get
                ' When this is set, both runners log a failure of this script and go on to the
                ' next one instead of rethrowing.
                Return MyBase.GetIntegerValue("ignore_errors", 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("ignore_errors", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' This flag and the sub-admin, reseller and user flags below are the per-role switches
        ''' read by CurrentUserHasExecutePermission.
        ''' </summary>
        Public Property ServerOwnerAccess() As Boolean
            Get
                Return MyBase.GetIntegerValue("server_owner", 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("server_owner", IIf(value, 1, 0))
            End Set
        End Property

        Public Property SubAdminAccess() As Boolean
            Get
                Return MyBase.GetIntegerValue("sub_admin", 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("sub_admin", IIf(value, 1, 0))
            End Set
        End Property

        Public Property ResellerAccess() As Boolean
            Get
                Return MyBase.GetIntegerValue("reseller", 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("reseller", IIf(value, 1, 0))
            End Set
        End Property

        Public Property UserAccess() As Boolean
            Get
                Return MyBase.GetIntegerValue("user", 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("user", IIf(value, 1, 0))
            End Set
        End Property

        Public Property StopService() As Boolean
            Get
                Return MyBase.GetIntegerValue("stop_service", 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("stop_service", IIf(value, 1, 0))
            End Set
        End Property

        Public Property AllowScheduling() As Boolean
            Get
                Return MyBase.GetIntegerValue("schedule_allow", 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("schedule_allow", IIf(value, 1, 0))
            End Set
        End Property

        Public Property ScheduledTasksIntervalLimit() As Integer
            Get
                ' The default is 15 when unset. The setter rejects negatives but accepts 0.
                Return MyBase.GetIntegerValue("schedule_rate_limit", 15)
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("ScheduledTasksIntervalLimit")
                MyBase.SetValue("schedule_rate_limit", value)
            End Set
        End Property

        Public Property OutputFilters() As String()
            Get
                ' An empty stored value splits into a one-element array holding an empty string,
                ' not an empty array.
                Return MyBase.GetStringValue("output_filters").Split(",")
            End Get
            Set(ByVal value As String())
                If Not value Is Nothing Then
                    ' Trims the caller's array in place, so { " a", "b " } is stored as "a,b".
                    ' Nothing is stored as an empty string.
                    For i As Integer = 0 To value.Length - 1
                        value(i) = value(i).Trim()
                    Next
                End If
                MyBase.SetValue("output_filters", If(value Is Nothing, String.Empty, String.Join(",", value)))
            End Set
        End Property

        Public Property ExecuteInPopup() As Boolean
            Get
                Return (MyBase.GetIntegerValue("execute_inpopup", 0) = 1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("execute_inpopup", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Both keys must be positive. The shared rows with game_id 0, which GetStandardScripts
        ''' lists, therefore cannot be loaded through the (gameId, scriptId) constructor.
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            If Me.GameId <= 0 Then Throw New ArgumentOutOfRangeException("GameId")
            If Me.ScriptId <= 0 Then Throw New ArgumentOutOfRangeException("ScriptId")
        End Sub

        Protected Overrides Sub PostSave()
            ' The base save work runs first; then every cached entry filed under the
            ' GameWebConsole type name is dropped.
            MyBase.PostSave()
            ' Any saved or deleted script drops the cached web console entries of the game.
            SolneZa.SDK.Cache.ClearCache(GetType(GameWebConsole).ToString())
        End Sub

        Protected Overrides Sub PostDelete()
            MyBase.PostDelete()
            ' Deleting clears the same cache as saving, after the base delete work.
            SolneZa.SDK.Cache.ClearCache(GetType(GameWebConsole).ToString())
        End Sub

        Public Shared Function GetStandardScripts(gameId As Integer) As ObjectList
            ' Defaults to the normal, non-delete lookup.
            Return GetStandardScripts(gameId, False)
        End Function
        ''' <summary>
        ''' There are two paths. For a normal lookup outside the web, or on a request whose path
        ''' contains none of the four script pages (a case-sensitive match), a joined query also
        ''' returns shared game 0 scripts and this game's mod and update scripts. For deletion, or
        ''' on those pages, only this game's own rows with mod_id and update_id of 0 are returned.
        ''' </summary>
        Public Shared Function GetStandardScripts(gameId As Integer, forDelete As Boolean) As ObjectList
            If Not forDelete Then
                If Not SolneZa.SDK.Utility.IsWebEnvironment OrElse (System.Web.HttpContext.Current.Request.Path.IndexOf("Gamescript.aspx") = -1 AndAlso System.Web.HttpContext.Current.Request.Path.IndexOf("gamescripts.ascx") = -1 AndAlso System.Web.HttpContext.Current.Request.Path.IndexOf("GameScriptEdit.ascx") = -1 AndAlso System.Web.HttpContext.Current.Request.Path.IndexOf("Tasks.aspx") = -1) Then
                    ' The name column is filled from the game's game_name, not from the script.
                    ' Because of the INNER JOIN, rows with game_id 0 appear only if the game table
                    ' has a row with game_id 0.
                    Dim scripts As ObjectList = New GameScript().GetObjectList(DatabaseManager.CreateDatabaseManager.Execute(String.Format("SELECT AS_GS.[event],AS_GS.script_id,AS_GS.description,AS_GS.operating_system,AS_GS.script_engine,AS_GS.execution_order,AS_GS.custom_prompt,AS_GS.prompt_variables,AS_GS.run_as_service_user,AS_GS.ignore_errors,AS_GS.schedule_rate_limit,AS_GS.sub_admin,AS_GS.reseller,AS_GS.[user],AS_GS.stop_service,AS_GS.schedule_allow,AS_GS.server_owner,AS_GS.image_url,AS_GS.app_data,AS_G.game_name as [name],AS_GS.game_id FROM avail_game_script AS_GS INNER JOIN avail_game AS_G ON AS_GS.game_id = AS_G.game_id WHERE (AS_GS.game_id = {0} OR (AS_GS.game_id = 0))", gameId)))
                    ' The loop walks backwards so that RemoveAt never shifts an item that has not
                    ' been checked yet.
                    Dim i As Integer = scripts.Count - 1
                    Dim script As GameScript
                    Do While (i >= 0)
                        script = scripts(i)
                        ' Only shared (game 0) scripts that carry a ScriptOnlyForTheseGames value
                        ' are filtered; all other rows are kept.
                        If script.GameId = 0 AndAlso Not script.AppData("ScriptOnlyForTheseGames") Is Nothing Then
                            Dim listOfGames As String() = CStr(script.AppData("ScriptOnlyForTheseGames")).Split(",")
                            ' For example, with "5,7" and gameId 7 the script is kept, with gameId
                            ' 9 it is removed, and a lone "All" keeps it for every game. Entries
                            ' must match exactly, so "5, 7" does not match 7.
                            If Not (listOfGames.Length = 1 AndAlso listOfGames(0) = "All") AndAlso Array.IndexOf(listOfGames, CStr(gameId)) = -1 Then
                                scripts.RemoveAt(i)
                            End If
                        End If
                        i -= 1
                    Loop
                    Return scripts
                End If
            End If

            ' This fallback filter returns only the game's base scripts, excluding mod and update
            ' scripts and shared game 0 rows.
            Dim whereList As New WhereList
            whereList.Add("game_id", gameId)
            whereList.Add("mod_id", 0)
            whereList.Add("update_id", 0)

            Return New GameScript().GetObjectList(whereList)
        End Function

        Public Shared Function GetAllModScripts(gameId As Integer) As ObjectList
            Dim whereList As New WhereList
            whereList.Add("game_id", gameId)
            ' Returns every script of the game that is tied to any mod, meaning mod_id is not 0.
            whereList.Add("mod_id", ColumnOperator.Different, 0)

            Return New GameScript().GetObjectList(whereList)
        End Function

        Public Shared Function GetAllUpdateScripts(gameId As Integer) As ObjectList
            Dim whereList As New WhereList
            whereList.Add("game_id", gameId)
            ' Returns every script of the game that is tied to any update, meaning update_id is
            ' not 0.
            whereList.Add("update_id", ColumnOperator.Different, 0)

            Return New GameScript().GetObjectList(whereList)
        End Function

        Public Shared Function GetModScripts(gameId As Integer, modId As Integer) As ObjectList
            Dim whereList As New WhereList
            whereList.Add("game_id", gameId)
            whereList.Add("mod_id", modId)

            Return New GameScript().GetObjectList(whereList)
        End Function

        Public Shared Function GetUpdateScripts(gameId As Integer, updateId As Integer) As ObjectList
            Dim whereList As New WhereList
            whereList.Add("game_id", gameId)
            whereList.Add("update_id", updateId)

            Return New GameScript().GetObjectList(whereList)
        End Function

        ''' <summary>
        ''' The result is cached in the page-load variables, so later calls in the same page load
        ''' reuse it. A Nothing result is not cached, so each call repeats the lookup.
        ''' </summary>
        Public Shared Function GetSelectedGameScript() As GameScript
            Dim currentVars As Hashtable = SolneZa.SDK.Utility.PageLoadVariables
            If currentVars("GameScript") Is Nothing Then
                Dim Id As String = System.Web.HttpContext.Current.Request.QueryString("gameId")
                Dim Id2 As String = System.Web.HttpContext.Current.Request.QueryString("scriptId")
                If Id Is Nothing Then
                    ' Without a gameId query value, the selected game supplies the id: its
                    ' ScriptsTemplate when that is positive, otherwise its own GameId.
                    Dim selectedGame As Game = Game.GetSelectedGame

                    If Not selectedGame Is Nothing Then
                        If selectedGame.ScriptsTemplate > 0 Then
                            Id = selectedGame.ScriptsTemplate
                        Else
                            Id = selectedGame.GameId
                        End If
                    End If
                End If
                ' A scriptId query value is required; if either value is missing or not numeric,
                ' the method returns Nothing.
                If Not Id Is Nothing AndAlso Not Id2 Is Nothing Then
                    If IsNumeric(Id) AndAlso IsNumeric(Id2) Then
                        ' The numeric strings are converted to Integer for the constructor, which
                        ' throws if no row matches.
                        currentVars("GameScript") = New GameScript(Id, Id2)
                        Return currentVars("GameScript")
                    End If
                End If
                Return Nothing
            Else
                Return currentVars("GameScript")
            End If
        End Function

        ''' <summary>
        ''' Returns the number of matching scripts started, or 0 when custom event scripts are
        ''' turned off in the module settings. For events other than monitoring, query and RCon,
        ''' module commands named "&lt;event&gt;CustomEvents" and then "All" run before any script.
        ''' </summary>
        Public Shared Function ExecuteEventScripts(scriptEngineManager As ScriptEngineManager, eventScript As ServiceEvent, scripts As ObjectList) As Integer
            Dim count As Integer = 0

            Dim canExecuteCustomEventScripts As Boolean = True
            ' The settings file is re-read on each call, so a change takes effect on the next
            ' event.
            If (IO.File.Exists(ModuleSDK.Utility.GetModuleSettingPath())) Then
                Dim settings As New XmlField
                settings.LoadFromFile(ModuleSDK.Utility.GetModuleSettingPath())
                If (CBool(settings.GetValue(ModuleSDK.Utility.GetUserSettingPath() & ".customeventscripts", False))) Then
                    canExecuteCustomEventScripts = False
                End If
            End If
            If canExecuteCustomEventScripts Then
                ' The Service variable may be absent; the credential step below checks for Nothing
                ' before using it.
                Dim service As Service = scriptEngineManager.GetVariable("Service")
                Select Case eventScript
                    Case ServiceEvent.QueryMonitoring, ServiceEvent.CustomQuery, ServiceEvent.CustomQuery, ServiceEvent.CustomQuery, ServiceEvent.CustomQuery, ServiceEvent.CustomRCon
                        ' Do Nothing

                    Case Else
                        ' Execute CustomEventScripts
                        Dim commandResponseList As SolneZa.SDK.Integration.CommandResponseList = service.ExecuteModuleCommand(eventScript.ToString & "CustomEvents", eventScript, scriptEngineManager.Variables)
                        For Each commandResponse As SolneZa.SDK.Integration.CommandResponse In commandResponseList
                            ' Only SafeError responses are rethrown, which stops the method before
                            ' any script runs; other statuses are passed over here.
                            If commandResponse.ReturnStatus = SolneZa.SDK.Integration.ReturnStatus.SafeError Then Throw commandResponse.Exception
                        Next

                        commandResponseList = service.ExecuteModuleCommand("All", eventScript, scriptEngineManager.Variables)
                        For Each commandResponse As SolneZa.SDK.Integration.CommandResponse In commandResponseList
                            If commandResponse.ReturnStatus = SolneZa.SDK.Integration.ReturnStatus.SafeError Then Throw commandResponse.Exception
                        Next
                End Select

                ' QueryMonitoring runs skip this debug line.
                If Not eventScript = ServiceEvent.QueryMonitoring Then
                    SolneZa.SDK.LogManager.WriteDebug("ExecuteScripts: There are {0} scripts to execute for Event: {1}", scripts.Count, eventScript.ToString())
                End If

                For Each script As GameScript In scripts
                    ' A script runs only when its event matches and its OS is either Any or the
                    ' host's current OS. And and Or evaluate both sides.
                    If (script.ServiceEvent = eventScript) And (script.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Any Or script.OperatingSystem = SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem) Then
                        Try
                            SolneZa.SDK.LogManager.WriteDebug("ExecuteScripts: Starting script execution {0}", script.Description)
                            ' The count rises before execution, so a failed script whose error is
                            ' ignored still counts.
                            count += 1

                            Dim credentials As SolneZa.SDK.Security.Credentials = Nothing
                            ' Service credentials are used only when the script asks for them and
                            ' a Service variable exists; otherwise Nothing is passed to SetScript.
                            If (script.ExecuteAsServiceUser) AndAlso service Is Nothing = False Then
                                credentials = service.GetServiceCredentials()
                            End If

                            ' The same engine manager and its variables are reused for each
                            ' script: SetScript loads the body and engine, then Execute runs it.
                            scriptEngineManager.SetScript(scriptEngineManager.GetScriptShortNameById(script.ScriptEngineId), script.ScriptContents, credentials)
                            scriptEngineManager.Execute()

                        Catch ex As Exception
                            ' An ignored error is logged with the game and script ids. Otherwise
                            ' the exception propagates and the remaining scripts do not run.
                            If script.IgnoreErrors Then
                                SolneZa.SDK.LogManager.WriteDebug(SolneZa.GameHosting.SDK.Resources.Automation.Utility.DebugMessage_ErrorExecutingScriptFormat(script.GameId, script.ScriptId, ex.ToString))
                            Else
                                Throw
                            End If
                        End Try
                    End If
                Next
            Else
                If Not eventScript = ServiceEvent.QueryMonitoring Then
                    SolneZa.SDK.LogManager.WriteDebug("ExecuteScripts: Skipped running custom Event Scripts, Reason: User disabled Custom Event Scripts.")
                End If
            End If

            Return count
        End Function

        ''' <summary>
        ''' Runs the chosen scripts by id without checking the event, without running module
        ''' commands and without a count. An empty or Nothing id array returns before the settings
        ''' are read.
        ''' </summary>
        Public Shared Sub ExecuteScripts(scriptEngineManager As ScriptEngineManager, scriptIds As Integer(), scripts As ObjectList)
            If scriptIds Is Nothing OrElse scriptIds.Length = 0 Then Exit Sub

            Dim canRunUserScripts As Boolean = True
            If (IO.File.Exists(ModuleSDK.Utility.GetModuleSettingPath())) Then
                Dim settings As New XmlField
                settings.LoadFromFile(ModuleSDK.Utility.GetModuleSettingPath())
                If (CBool(settings.GetValue(ModuleSDK.Utility.GetUserSettingPath() & ".customeventscripts", False))) Then
                    canRunUserScripts = False
                End If
            End If
            If canRunUserScripts Then
                Dim service As Service = scriptEngineManager.GetVariable("Service")
                For Each script As GameScript In scripts
                    ' Scripts run in list order, not the order of scriptIds. For example, ids { 3,
                    ' 8 } run every listed script whose ScriptId is 3 or 8 and whose OS fits.
                    If (Not Array.IndexOf(scriptIds, script.ScriptId) = -1) And (script.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Any Or script.OperatingSystem = SolneZa.SDK.Misc.Server.GetCurrentOperatingSystem) Then
                        Try
                            SolneZa.SDK.LogManager.WriteDebug("ExecuteScripts: Starting script execution {0}", script.Description)
                            Dim credentials As SolneZa.SDK.Security.Credentials = Nothing
                            If (script.ExecuteAsServiceUser) AndAlso service Is Nothing = False Then
                                credentials = service.GetServiceCredentials()
                            End If

                            scriptEngineManager.SetScript(scriptEngineManager.GetScriptShortNameById(script.ScriptEngineId), script.ScriptContents, credentials)
                            scriptEngineManager.Execute()
                        Catch ex As Exception
                            If script.IgnoreErrors Then
                                SolneZa.SDK.LogManager.WriteDebug(SolneZa.GameHosting.SDK.Resources.Automation.Utility.DebugMessage_ErrorExecutingScriptFormat(script.GameId, script.ScriptId, ex.ToString))
                            Else
                                Throw
                            End If
                        End Try
                    End If
                Next
            Else
                SolneZa.SDK.LogManager.WriteDebug("ExecuteScripts: Skipped running custom Event Scripts, Reason: User disabled Custom Event Scripts.")
            End If
        End Sub

#Region "Security"

        ''' <summary>
        ''' The first branch that matches decides the result: Admin gets True, then server owner,
        ''' then sub-admin, then user-type reseller, then sub-user or plain user.
        ''' </summary>
        Public Function CurrentUserHasExecutePermission(server As SolneZa.SDK.Objects.Server, service As Service) As Boolean
            Dim user = SolneZa.SDK.Session.GetCurrentUser

            ' Root admins can always do their job :-)
            If user.UserType = SolneZa.SDK.Objects.UserType.Admin Then
                Return True

                ' Server owner
            ElseIf (Not server Is Nothing AndAlso user.UserId = server.OwnerId) And Me.ServerOwnerAccess Then
                Return Me.ServerOwnerAccess

            ElseIf user.UserType = SolneZa.SDK.Objects.UserType.SubAdmin And user.OwnerId = 2 Then
                Return Me.SubAdminAccess

            ElseIf user.UserType = SolneZa.SDK.Objects.UserType.User And SolneZa.SDK.Security.SecurityManager.UserHasPermission(user, "Dialogs_ServiceSettings_General", 13) And (service Is Nothing OrElse service.UserPackageId <> 0) Then
                Return Me.ResellerAccess
            Else
                If user.IsSubUser AndAlso Not service Is Nothing Then
                    ' Sub-users with a service also need the per-script permission built from the
                    ' ids; for example, game 4 with script 9 gives
                    ' "Dialogs_ServiceSettings_GamescriptEdit_4_9".
                    Return Me.UserAccess AndAlso service.GetPermission($"Dialogs_ServiceSettings_GamescriptEdit_{Me.GameId}_{Me.ScriptId}").UserHasPermission(user)
                Else
                    Return Me.UserAccess
                End If
            End If
        End Function

#End Region

        ''' <summary>
        ''' Markup rows are removed only after the base delete succeeds, using the same game and
        ''' script ids.
        ''' </summary>
        Public Overrides Function Delete() As Boolean
            If MyBase.Delete() Then
                Dim dbManager As IDatabaseProvider = MyBase.GetDatabaseManager()
                ' Uses the object's own database manager if it has one, otherwise a newly created
                ' one.
                If dbManager Is Nothing Then dbManager = DatabaseManager.CreateDatabaseManager
                dbManager.ExecuteNonQuery(String.Format("DELETE FROM avail_game_script_markup WHERE game_id = {0} AND script_id = {1}", Me.GameId, Me.ScriptId))

                Return True
            End If
        End Function

    End Class

#End Region

End Namespace
