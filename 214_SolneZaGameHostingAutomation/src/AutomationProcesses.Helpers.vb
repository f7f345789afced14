Imports System.IO
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scripting
Imports Service = SolneZa.GameHosting.SDK.Objects.Service

''' <summary>
''' Small checks and handlers the job methods share.
''' </summary>
Partial Public Class AutomationProcesses

    ''' <summary>Taken while a new service's ports and folder are chosen and the row is inserted.</summary>
    Private Shared ReadOnly CreateServiceLocker As New Object

    ''' <summary>Processes the job's dynamic values ({variables} and embedded scripts).</summary>
    Private Function GetDynamicValueProcessor() As ScriptUtility
        If CurrentScriptUtility Is Nothing Then CurrentScriptUtility = New ScriptUtility(New ObjectList(New ObjectBase() {_server, _datacenter}))
        Return CurrentScriptUtility
    End Function

    Private ReadOnly Property GetCompressor As SolneZa.SDK.Misc.CompressionTools
        Get
            Return _compressor
        End Get
    End Property

    ''' <summary>Refuses a service that another task is working on.</summary>
    Private Sub ValidateService(ByVal service As Service)
        If CBool(If(service.CustomFields(CustomField.ERROR_CHECKING._CUSTOM_AUTOMATION_TASK), False)) AndAlso
           CInt(If(service.CustomFields(CustomField.TASK_UPDATEID), 0)) <> Arguments.TaskId Then
            Throw New Exception($"Service {service.ServiceId} is being processed by task {service.CustomFields(CustomField.TASK_UPDATEID)}.")
        End If
    End Sub

    ''' <summary>
    ''' The task's owner must be an administrator, the service's owner or the owner of that
    ''' user; a task of the system (owner 0) may work on any service.
    ''' </summary>
    Private Sub CheckServiceSecurity(ByVal gameService As Service)
        If Arguments.TaskOwnerId <= 0 OrElse Arguments.TaskOwnerId = gameService.UserId Then Return
        Dim taskOwner As New SolneZa.SDK.Objects.User(Arguments.TaskOwnerId)
        If taskOwner.UserType = UserType.Admin Then Return
        Dim serviceOwner As New SolneZa.SDK.Objects.User(gameService.UserId)
        If serviceOwner.OwnerId = taskOwner.UserId Then Return
        Throw New UnauthorizedAccessException($"User {taskOwner.UserName} may not change service {gameService.ServiceId}.")
    End Sub

    ''' <summary>Gives the service every custom variable of its game that it lacks, with the variable's default.</summary>
    Private Sub CheckServiceVariables(ByVal gameService As Service)
        Dim variables = gameService.Variables
        Dim changed As Boolean = False
        For Each variable As CustomVariable In New Game(gameService.GameId).CustomVariables
            If variables.GetValue(variable.Name) Is Nothing Then
                variables.SetValue(variable.Name, variable.DefaultValue)
                changed = True
            End If
        Next
        If changed Then gameService.Save()
    End Sub

    ''' <summary>A file transfer's progress moves the step's progress within the share given to the transfer.</summary>
    Private Sub client_Progress(ByVal sender As Object, ByVal e As SolneZa.SDK.Misc.ProgressArgs)
        UpdateProgress(CShort(Math.Min(100, mLastProgressUpdate + e.Progress * mFtpPercent)))
    End Sub

    Private Sub Output_DataReceived(ByVal output As String)
        WriteLog(output)
    End Sub

    Private Sub CreateWebClient()
        DisposeWebClient()
        mFileClient = New SolneZa.SDK.Misc.WebClient()
        AutomationProcess = mFileClient
    End Sub

    Private Sub DisposeWebClient()
        If mFileClient IsNot Nothing Then
            If mFileClient.IsBusy Then mFileClient.Abort()
            mFileClient = Nothing
        End If
        AutomationProcess = Nothing
    End Sub

    ''' <summary>A script that stops the service (the update stops the service before running the scripts).</summary>
    Private Shared Function IsStopServiceScript(ByVal script As GameScript) As Boolean
        Return script.ServiceEvent = ServiceEvent.BeforeStop OrElse script.ServiceEvent = ServiceEvent.AfterStop
    End Function

    ''' <summary>Stops a task that can be unsafe while the panel's setting DisableUnsafeTasks is on.</summary>
    Private Sub UnsafeTasksCheck()
        If CBool(SolneZa.SDK.Utility.GetDatabaseValue("DisableUnsafeTasks", CStr(False))) Then
            Throw New Exception($"Task {Arguments.Command} is disabled: unsafe tasks are turned off in the configuration.")
        End If
    End Sub

End Class
