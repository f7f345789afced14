Imports SolneZa.GameHosting.SDK.Automation
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Database
Imports SolneZa.TaskScheduler.ModuleApi

''' <summary>
''' The step's entry: StepController calls Start with the step's arguments; the module process's
''' command names the job to run. The server the step runs for (and its datacenter) is loaded first.
''' </summary>
Partial Public Class AutomationProcesses
    Inherits StepBase

    Public Overrides Sub Start()
        Dim newDbManager As Boolean = False
        Try
            newDbManager = DatabaseManager.CreateDatabaseManagerForThread()
            _server = New GameHosting.SDK.Objects.Server(ServerId)
            ' The job files name the same server under their own fields.
            _objServer = _server : server = _server : mServer = _server : currentServer = _server : _gameServer = _server : _currentServer = _server
            If _server.DatacenterId > 0 Then _datacenter = New SolneZa.SDK.Objects.Datacenter(_server.DatacenterId)

            Select Case Arguments.Command
                Case "CreateGameServer" : CreateGameServer()
                Case "CreateTeamSpeakService" : CreateTeamSpeakService(CType(SolneZa.SDK.Misc.ObjectXml.XmlToObject(Arguments.Arguments, GetType(GameHostingCreateInfo)), GameHostingCreateInfo))
                Case "ReinstallGameService" : ReinstallGameService()
                Case "ReinstallServer" : ReinstallServer()
                Case "MoveService" : MoveService()
                Case "DeleteProcess" : DeleteProcess()
                Case "InstallGameMod" : InstallGameMod(Nothing, False, False)
                Case "UnInstallGameMod" : UnInstallGameMod()
                Case "InstallGameUpdate" : InstallGameUpdate(Nothing, False, False)
                Case "InstallMapPack" : InstallMapPack()
                Case "InstallBatchMod" : InstallBatchMod()
                Case "InstallBatchUpdate" : InstallBatchUpdate()
                Case "CreateUpdatePackage" : CreateUpdatePackage()
                Case "FindGameServer" : FindGameServer()
                Case "AssignFreeTeamSpeak" : AssignFreeTeamSpeak()
                Case "RestartServer" : RestartServer()
                Case "RestartServerProcess" : RestartServerProcess()
                Case "RestartServices" : RestartServices()
                Case "UpdateSteamWorkshop" : Task_UpdateSteamWorkshop()
                Case "InstallWorkshopFile" : InstallWorkshopFile()
                Case "RunCustomSqlQuery" : RunCustomSqlQuery()
                Case "WaitForLock" : WaitForLock()
                Case Else
                    Throw New NotImplementedException(Arguments.Command)
            End Select

        Finally
            If newDbManager Then DatabaseManager.DisconnectThreadConnection()
        End Try
    End Sub

End Class
