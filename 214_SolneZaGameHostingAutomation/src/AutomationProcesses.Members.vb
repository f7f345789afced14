Imports System.IO
Imports SolneZa.SDK.Scripting

''' <summary>
''' The step's state that the job methods share: the server the step runs for, the script
''' utilities the jobs build, the child processes they start and the progress they report.
''' </summary>
Partial Public Class AutomationProcesses

    Private Shared ReadOnly _findGameServerRunningLock As New Object
    Private Shared _findGameServerRunning As Boolean
    Private Shared ReadOnly LockReinstallObject As New Object

    ' Script utilities of the jobs (one job runs per step instance).
    Private ProcessEngine As ScriptUtility
    Private ScriptManager As ScriptUtility
    Private DynamicServiceLanguageService As ScriptUtility
    Private ScriptUtil As ScriptUtility
    Private ScriptHelper As ScriptUtility
    Private ScriptingUtility As ScriptUtility
    Private CurrentScriptUtility As ScriptUtility

    ''' <summary>Processes (downloads, extraction, SteamCMD) started by the job; killed when it fails.</summary>
    Private ReadOnly ChildProcesses As New List(Of Process)
    Private PercentComplete As Short
    Private CurrentProcessId As Integer
    Private _fileWatcher As FileSystemWatcher
    Private ReadOnly _compressor As New SolneZa.SDK.Misc.CompressionTools()
    ''' <summary>The download under way, aborted when the job fails.</summary>
    Private AutomationProcess As SolneZa.SDK.Misc.WebClient

    ''' <summary>The task step this process runs.</summary>
    Private ReadOnly Property CurrentTaskStep As SolneZa.TaskScheduler.SDK.Objects.TaskStep
        Get
            Return New SolneZa.TaskScheduler.SDK.Objects.TaskStep(Arguments.TaskId, Arguments.StepId)
        End Get
    End Property

    ''' <summary>The user who owns the task.</summary>
    Private ReadOnly Property [Operator] As SolneZa.SDK.Objects.User
        Get
            Return New SolneZa.SDK.Objects.User(Arguments.TaskOwnerId)
        End Get
    End Property

End Class
