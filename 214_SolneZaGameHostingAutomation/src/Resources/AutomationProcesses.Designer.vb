Option Strict On
Option Explicit On

Imports System.Globalization
Imports SolneZa.SDK.Language

Namespace Resources
''' <summary>
'''   A strongly-typed resource class, for looking up localized strings, etc.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Public Class AutomationProcesses
    Private Shared _resourceManager As Global.System.Resources.ResourceManager

    Private Shared _internalSyncObject As Object

    Private Shared _fullClassName As String = GetType(Automation.Resources.AutomationProcesses).FullName

    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture

    Public Shared ReadOnly Property InternalSyncObject() As Object
        Get
            If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                Dim temp As New Object()
                Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, temp, Nothing)
            End If
            Return _internalSyncObject
        End Get
    End Property

    '/// <summary>
    ''   Returns the cached ResourceManager instance used by this class.
    '/// </summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(_resourceManager, Nothing) Then
                SyncLock InternalSyncObject
                    If Object.ReferenceEquals(_resourceManager, Nothing) Then
                        Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SolneZa.GameHosting.Automation.Resources.AutomationProcesses", GetType(AutomationProcesses).Assembly)
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, temp)
                    End If
                End SyncLock
            End If
            Return _resourceManager
        End Get
    End Property

    '/// <summary>
    ''   Overrides the current thread's CurrentUICulture property for all
    ''   resource lookups using this strongly typed resource class.
    '/// </summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return _resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            _resourceCulture = value
        End Set
    End Property

    Public Shared ReadOnly Property MailModuleId() As String
        Get
            Return ResourceManager.GetString("MailModuleId", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Name_RootAccount() As String
        Get
            Return ResourceManager.GetString("Name_RootAccount", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Template_AdministratorUsername() As String
        Get
            Return ResourceManager.GetString("Template_AdministratorUsername", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ServiceAlreadyRunningFormat() As String
        Get
            Return ResourceManager.GetString("ServiceAlreadyRunningFormat", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property OldNewDirectory_Copy_OldNewDirectory() As String
        Get
            Return ResourceManager.GetString("OldNewDirectory_Copy_OldNewDirectory", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Message_FoundServicesOnServerFormat() As String
        Get
            Return ResourceManager.GetString("Message_FoundServicesOnServerFormat", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MessageFormat_EventTypeNotSupported() As String
        Get
            Return ResourceManager.GetString("MessageFormat_EventTypeNotSupported", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property GetUserHome_UsernameHome() As String
        Get
            Return ResourceManager.GetString("GetUserHome_UsernameHome", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CurrentDir_GameServerConfigurationDir_VirtualServerId() As String
        Get
            Return ResourceManager.GetString("CurrentDir_GameServerConfigurationDir_VirtualServerId", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CreatingDeletionTask() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CreatingDeletionTask, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CreatingDeletionTask, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CreatingTempDir() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CreatingTempDir, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CreatingTempDir, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CreatingUserFilesDir() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CreatingUserFilesDir, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CreatingUserFilesDir, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CustomPort10ExpressionEvaluated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort10ExpressionEvaluated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CustomPort10ExpressionEvaluated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CustomPort1ExpressionEvaluated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort1ExpressionEvaluated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CustomPort1ExpressionEvaluated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CustomPort2ExpressionEvaluated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort2ExpressionEvaluated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CustomPort2ExpressionEvaluated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CustomPort3ExpressionEvaluated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort3ExpressionEvaluated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CustomPort3ExpressionEvaluated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CustomPort4ExpressionEvaluated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort4ExpressionEvaluated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CustomPort4ExpressionEvaluated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CustomPort5ExpressionEvaluated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort5ExpressionEvaluated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CustomPort5ExpressionEvaluated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CustomPort6ExpressionEvaluated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort6ExpressionEvaluated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CustomPort6ExpressionEvaluated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CustomPort7ExpressionEvaluated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort7ExpressionEvaluated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CustomPort7ExpressionEvaluated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CustomPort8ExpressionEvaluated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort8ExpressionEvaluated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CustomPort8ExpressionEvaluated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_CustomPort9ExpressionEvaluated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort9ExpressionEvaluated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_CustomPort9ExpressionEvaluated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_DeletingDirectory() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_DeletingDirectory, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_DeletingDirectory, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_DeletingDownloadedFile() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_DeletingDownloadedFile, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_DeletingDownloadedFile, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_DeletingFastDownloadFiles() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_DeletingFastDownloadFiles, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_DeletingFastDownloadFiles, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_DeletingFile() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_DeletingFile, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_DeletingFile, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_DeletingServiceFromDatabase() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_DeletingServiceFromDatabase, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_DeletingServiceFromDatabase, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_EmptyService() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_EmptyService, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_EmptyService, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_ErrorOccurred() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_ErrorOccurred, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_ErrorOccurred, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_ExtractedFile() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_ExtractedFile, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_ExtractedFile, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_ForceRestart() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_ForceRestart, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_ForceRestart, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_MovingTempDir() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_MovingTempDir, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_MovingTempDir, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_PlayersConnected() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_PlayersConnected, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_PlayersConnected, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_QueryExpressionEvaluated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_QueryExpressionEvaluated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_QueryExpressionEvaluated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_QueryFailed() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_QueryFailed, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_QueryFailed, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_RConExpressionEvaluated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_RConExpressionEvaluated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_RConExpressionEvaluated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_SavingLocalCopy() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_SavingLocalCopy, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_SavingLocalCopy, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_SkipPlayersConnected() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_SkipPlayersConnected, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_SkipPlayersConnected, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_UpdatedLines() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_UpdatedLines, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_UpdatedLines, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_UpdatingLines() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_UpdatingLines, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_UpdatingLines, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_WritingConfigFile() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_WritingConfigFile, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_WritingConfigFile, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property DebugMessage_WroteConfigFile() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_WroteConfigFile, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.DebugMessage_WroteConfigFile, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_BuildingCommanLine() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_BuildingCommanLine, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_BuildingCommanLine, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_CantDeleteUser() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CantDeleteUser, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_CantDeleteUser, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_Chown() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_Chown, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_Chown, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_CompressingFilesTo() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CompressingFilesTo, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_CompressingFilesTo, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ConfiguringService() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ConfiguringService, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ConfiguringService, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_CopyingDirectory() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CopyingDirectory, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_CopyingDirectory, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_CouldNotAddRemoveLine() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CouldNotAddRemoveLine, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_CouldNotAddRemoveLine, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_CouldNotFindIPAndPort() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CouldNotFindIPAndPort, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_CouldNotFindIPAndPort, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_CouldNotStartProcess() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CouldNotStartProcess, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_CouldNotStartProcess, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_CreatedDeleteTask() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CreatedDeleteTask, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_CreatedDeleteTask, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_CreatedDeleteTaskDeleteUser() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CreatedDeleteTaskDeleteUser, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_CreatedDeleteTaskDeleteUser, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_CreatingGameServer() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CreatingGameServer, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_CreatingGameServer, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_CreatingTeamSpeakPortMap() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CreatingTeamSpeakPortMap, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_CreatingTeamSpeakPortMap, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_CreatingTeamSpeakService() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CreatingTeamSpeakService, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_CreatingTeamSpeakService, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DeletedGameService() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DeletedGameService, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DeletedGameService, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DeletedTeamSpeakService() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DeletedTeamSpeakService, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DeletedTeamSpeakService, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DeletedUser() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DeletedUser, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DeletedUser, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DeletingFiles() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DeletingFiles, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DeletingFiles, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DeletingGameService() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DeletingGameService, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DeletingGameService, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DeletingUser() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DeletingUser, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DeletingUser, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DownloadFailed() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DownloadFailed, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DownloadFailed, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DownloadingFile() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DownloadingFile, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DownloadingFile, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DownloadingFilesFromSteam() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DownloadingFilesFromSteam, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DownloadingFilesFromSteam, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DownloadingFilesFromSteamPct() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DownloadingFilesFromSteamPct, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DownloadingFilesFromSteamPct, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DownloadingFromUrl() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DownloadingFromUrl, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DownloadingFromUrl, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DownloadingFromUrlPct() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DownloadingFromUrlPct, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DownloadingFromUrlPct, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_DownloadScriptDisabled() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DownloadScriptDisabled, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_DownloadScriptDisabled, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ErrorDeletingGameService() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ErrorDeletingGameService, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ErrorDeletingGameService, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ErrorDeletingTeamSpeakService() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ErrorDeletingTeamSpeakService, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ErrorDeletingTeamSpeakService, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ErrorDeletingUser() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ErrorDeletingUser, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ErrorDeletingUser, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ExecutingDownloadScript() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ExecutingDownloadScript, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ExecutingDownloadScript, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ExecutingEventScripts() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ExecutingEventScripts, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ExecutingEventScripts, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ExecutingFastDownloadSync() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ExecutingFastDownloadSync, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ExecutingFastDownloadSync, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ExtractingFile() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ExtractingFile, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ExtractingFile, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ExtractingFileProgress() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ExtractingFileProgress, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ExtractingFileProgress, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_FileNotFound() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FileNotFound, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_FileNotFound, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_FoundFile() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FoundFile, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_FoundFile, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_FoundIPAndPort() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FoundIPAndPort, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_FoundIPAndPort, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameAndUserDeleteTask() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameAndUserDeleteTask, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameAndUserDeleteTask, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameDeleteTask() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameDeleteTask, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameDeleteTask, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameFilesNotAvailable() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameFilesNotAvailable, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameFilesNotAvailable, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameServiceCreated() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceCreated, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameServiceCreated, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameServiceMapPackInstalled() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceMapPackInstalled, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameServiceMapPackInstalled, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameServiceModInstalled() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceModInstalled, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameServiceModInstalled, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameServiceModUninstalled() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceModUninstalled, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameServiceModUninstalled, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameServiceMoved() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceMoved, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameServiceMoved, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameServiceNotFound() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceNotFound, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameServiceNotFound, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameServiceReinstalled() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceReinstalled, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameServiceReinstalled, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameServiceUpdateFailed() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceUpdateFailed, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameServiceUpdateFailed, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameServiceUpdateInstalled() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceUpdateInstalled, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameServiceUpdateInstalled, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_GameServiceUpdateStarted() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceUpdateStarted, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_GameServiceUpdateStarted, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_KeyNotAvailable() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_KeyNotAvailable, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_KeyNotAvailable, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_LineNotFound() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_LineNotFound, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_LineNotFound, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ModAlreadyInstalled() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ModAlreadyInstalled, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ModAlreadyInstalled, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_NoServersFound() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_NoServersFound, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_NoServersFound, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_NoServersFoundWithFiles() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_NoServersFoundWithFiles, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_NoServersFoundWithFiles, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_NoServersSelectedInPackage() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_NoServersSelectedInPackage, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_NoServersSelectedInPackage, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_NoTeamspeakServersFound() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_NoTeamspeakServersFound, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_NoTeamspeakServersFound, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_PackageIsNotActive() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_PackageIsNotActive, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_PackageIsNotActive, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_PrimaryIpNotConfigured() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_PrimaryIpNotConfigured, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_PrimaryIpNotConfigured, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_RemovingTeamSpeakPortMap() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_RemovingTeamSpeakPortMap, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_RemovingTeamSpeakPortMap, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_RootDirectoryExists() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_RootDirectoryExists, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_RootDirectoryExists, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_SavedLocalCopy() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SavedLocalCopy, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_SavedLocalCopy, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_SearchingFileSource() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SearchingFileSource, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_SearchingFileSource, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_SearchingForIP() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SearchingForIP, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_SearchingForIP, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ServiceConfigured() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ServiceConfigured, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ServiceConfigured, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ServiceLimitReached() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ServiceLimitReached, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ServiceLimitReached, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ServiceManagerIsNotRunning() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ServiceManagerIsNotRunning, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ServiceManagerIsNotRunning, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ServiceRestarted() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ServiceRestarted, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ServiceRestarted, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ServiceSkipped() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ServiceSkipped, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ServiceSkipped, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ServiceStarted() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ServiceStarted, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ServiceStarted, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_ServiceStopped() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ServiceStopped, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_ServiceStopped, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_SlotLimitReached() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SlotLimitReached, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_SlotLimitReached, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_SteamAccountRequired() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SteamAccountRequired, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_SteamAccountRequired, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_SteamDownloadComplete() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SteamDownloadComplete, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_SteamDownloadComplete, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_SteamDownloadFailed() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SteamDownloadFailed, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_SteamDownloadFailed, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_SteamUpdateNoFiles() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SteamUpdateNoFiles, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_SteamUpdateNoFiles, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_TeamSpeakServiceNotFound() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_TeamSpeakServiceNotFound, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_TeamSpeakServiceNotFound, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_UpdatedDeleteTask() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_UpdatedDeleteTask, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_UpdatedDeleteTask, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_UploadingToNewServer() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_UploadingToNewServer, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_UploadingToNewServer, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_UserNotFound() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_UserNotFound, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_UserNotFound, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_VerifyingService() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_VerifyingService, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_VerifyingService, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared ReadOnly Property Message_WritingConfigFiles() As String
        Get
            Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_WritingConfigFiles, CultureInfo.CurrentCulture)
            If (text Is Nothing) Then
                text = Global.SolneZa.GameHosting.Automation.Resources.AutomationProcesses.ResourceManager.GetString(ResourceNames.Message_WritingConfigFiles, _resourceCulture)
            End If

            Return text
        End Get
    End Property

    Public Shared Function DebugMessage_CreatingTempDirFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CreatingTempDir, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_CreatingTempDir
        End If

        Return String.Format(_resourceCulture, DebugMessage_CreatingTempDir, arg0)
    End Function

    Public Shared Function DebugMessage_CreatingUserFilesDirFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CreatingUserFilesDir, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_CreatingUserFilesDir
        End If

        Return String.Format(_resourceCulture, DebugMessage_CreatingUserFilesDir, arg0)
    End Function

    Public Shared Function DebugMessage_CustomPort10ExpressionEvaluatedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort10ExpressionEvaluated, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_CustomPort10ExpressionEvaluated
        End If

        Return String.Format(_resourceCulture, DebugMessage_CustomPort10ExpressionEvaluated, arg0, arg1)
    End Function

    Public Shared Function DebugMessage_CustomPort1ExpressionEvaluatedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort1ExpressionEvaluated, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_CustomPort1ExpressionEvaluated
        End If

        Return String.Format(_resourceCulture, DebugMessage_CustomPort1ExpressionEvaluated, arg0, arg1)
    End Function

    Public Shared Function DebugMessage_CustomPort2ExpressionEvaluatedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort2ExpressionEvaluated, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_CustomPort2ExpressionEvaluated
        End If

        Return String.Format(_resourceCulture, DebugMessage_CustomPort2ExpressionEvaluated, arg0, arg1)
    End Function

    Public Shared Function DebugMessage_CustomPort3ExpressionEvaluatedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort3ExpressionEvaluated, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_CustomPort3ExpressionEvaluated
        End If

        Return String.Format(_resourceCulture, DebugMessage_CustomPort3ExpressionEvaluated, arg0, arg1)
    End Function

    Public Shared Function DebugMessage_CustomPort4ExpressionEvaluatedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort4ExpressionEvaluated, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_CustomPort4ExpressionEvaluated
        End If

        Return String.Format(_resourceCulture, DebugMessage_CustomPort4ExpressionEvaluated, arg0, arg1)
    End Function

    Public Shared Function DebugMessage_CustomPort5ExpressionEvaluatedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort5ExpressionEvaluated, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_CustomPort5ExpressionEvaluated
        End If

        Return String.Format(_resourceCulture, DebugMessage_CustomPort5ExpressionEvaluated, arg0, arg1)
    End Function

    Public Shared Function DebugMessage_CustomPort6ExpressionEvaluatedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort6ExpressionEvaluated, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_CustomPort6ExpressionEvaluated
        End If

        Return String.Format(_resourceCulture, DebugMessage_CustomPort6ExpressionEvaluated, arg0, arg1)
    End Function

    Public Shared Function DebugMessage_CustomPort7ExpressionEvaluatedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort7ExpressionEvaluated, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_CustomPort7ExpressionEvaluated
        End If

        Return String.Format(_resourceCulture, DebugMessage_CustomPort7ExpressionEvaluated, arg0, arg1)
    End Function

    Public Shared Function DebugMessage_CustomPort8ExpressionEvaluatedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort8ExpressionEvaluated, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_CustomPort8ExpressionEvaluated
        End If

        Return String.Format(_resourceCulture, DebugMessage_CustomPort8ExpressionEvaluated, arg0, arg1)
    End Function

    Public Shared Function DebugMessage_CustomPort9ExpressionEvaluatedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_CustomPort9ExpressionEvaluated, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_CustomPort9ExpressionEvaluated
        End If

        Return String.Format(_resourceCulture, DebugMessage_CustomPort9ExpressionEvaluated, arg0, arg1)
    End Function

    Public Shared Function DebugMessage_DeletingDirectoryFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_DeletingDirectory, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_DeletingDirectory
        End If

        Return String.Format(_resourceCulture, DebugMessage_DeletingDirectory, arg0)
    End Function

    Public Shared Function DebugMessage_DeletingDownloadedFileFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_DeletingDownloadedFile, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_DeletingDownloadedFile
        End If

        Return String.Format(_resourceCulture, DebugMessage_DeletingDownloadedFile, arg0)
    End Function

    Public Shared Function DebugMessage_DeletingFileFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_DeletingFile, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_DeletingFile
        End If

        Return String.Format(_resourceCulture, DebugMessage_DeletingFile, arg0)
    End Function

    Public Shared Function DebugMessage_DeletingServiceFromDatabaseFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_DeletingServiceFromDatabase, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_DeletingServiceFromDatabase
        End If

        Return String.Format(_resourceCulture, DebugMessage_DeletingServiceFromDatabase, arg0)
    End Function

    Public Shared Function DebugMessage_ErrorOccurredFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_ErrorOccurred, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_ErrorOccurred
        End If

        Return String.Format(_resourceCulture, DebugMessage_ErrorOccurred, arg0)
    End Function

    Public Shared Function DebugMessage_MovingTempDirFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_MovingTempDir, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_MovingTempDir
        End If

        Return String.Format(_resourceCulture, DebugMessage_MovingTempDir, arg0)
    End Function

    Public Shared Function DebugMessage_PlayersConnectedFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_PlayersConnected, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_PlayersConnected
        End If

        Return String.Format(_resourceCulture, DebugMessage_PlayersConnected, arg0)
    End Function

    Public Shared Function DebugMessage_QueryExpressionEvaluatedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_QueryExpressionEvaluated, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_QueryExpressionEvaluated
        End If

        Return String.Format(_resourceCulture, DebugMessage_QueryExpressionEvaluated, arg0, arg1)
    End Function

    Public Shared Function DebugMessage_RConExpressionEvaluatedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_RConExpressionEvaluated, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_RConExpressionEvaluated
        End If

        Return String.Format(_resourceCulture, DebugMessage_RConExpressionEvaluated, arg0, arg1)
    End Function

    Public Shared Function DebugMessage_WritingConfigFileFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_WritingConfigFile, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_WritingConfigFile
        End If

        Return String.Format(_resourceCulture, DebugMessage_WritingConfigFile, arg0)
    End Function

    Public Shared Function DebugMessage_WroteConfigFileFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.DebugMessage_WroteConfigFile, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = DebugMessage_WroteConfigFile
        End If

        Return String.Format(_resourceCulture, DebugMessage_WroteConfigFile, arg0)
    End Function

    Public Shared Function Message_CantDeleteUserFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CantDeleteUser, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_CantDeleteUser
        End If

        Return String.Format(_resourceCulture, Message_CantDeleteUser, arg0, arg1)
    End Function

    Public Shared Function Message_CompressingFilesToFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CompressingFilesTo, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_CompressingFilesTo
        End If

        Return String.Format(_resourceCulture, Message_CompressingFilesTo, arg0)
    End Function

    Public Shared Function Message_CopyingDirectoryFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CopyingDirectory, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_CopyingDirectory
        End If

        Return String.Format(_resourceCulture, Message_CopyingDirectory, arg0)
    End Function

    Public Shared Function Message_CouldNotAddRemoveLineFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CouldNotAddRemoveLine, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_CouldNotAddRemoveLine
        End If

        Return String.Format(_resourceCulture, Message_CouldNotAddRemoveLine, arg0)
    End Function

    Public Shared Function Message_CouldNotFindIPAndPortFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CouldNotFindIPAndPort, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_CouldNotFindIPAndPort
        End If

        Return String.Format(_resourceCulture, Message_CouldNotFindIPAndPort, arg0, arg1, arg2, arg3)
    End Function

    Public Shared Function Message_CouldNotStartProcessFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CouldNotStartProcess, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_CouldNotStartProcess
        End If

        Return String.Format(_resourceCulture, Message_CouldNotStartProcess, arg0)
    End Function

    Public Shared Function Message_CreatedDeleteTaskFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CreatedDeleteTask, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_CreatedDeleteTask
        End If

        Return String.Format(_resourceCulture, Message_CreatedDeleteTask, arg0)
    End Function

    Public Shared Function Message_CreatedDeleteTaskDeleteUserFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CreatedDeleteTaskDeleteUser, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_CreatedDeleteTaskDeleteUser
        End If

        Return String.Format(_resourceCulture, Message_CreatedDeleteTaskDeleteUser, arg0, arg1)
    End Function

    Public Shared Function Message_CreatingGameServerFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CreatingGameServer, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_CreatingGameServer
        End If

        Return String.Format(_resourceCulture, Message_CreatingGameServer, arg0, arg1, arg2)
    End Function

    Public Shared Function Message_CreatingTeamSpeakServiceFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CreatingTeamSpeakService, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_CreatingTeamSpeakService
        End If

        Return String.Format(_resourceCulture, Message_CreatingTeamSpeakService, arg0, arg1)
    End Function

    Public Shared Function Message_DeletingGameServiceFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DeletingGameService, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_DeletingGameService
        End If

        Return String.Format(_resourceCulture, Message_DeletingGameService, arg0)
    End Function

    Public Shared Function Message_DeletingUserFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DeletingUser, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_DeletingUser
        End If

        Return String.Format(_resourceCulture, Message_DeletingUser, arg0, arg1)
    End Function

    Public Shared Function Message_DownloadFailedFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DownloadFailed, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_DownloadFailed
        End If

        Return String.Format(_resourceCulture, Message_DownloadFailed, arg0)
    End Function

    Public Shared Function Message_DownloadingFileFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DownloadingFile, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_DownloadingFile
        End If

        Return String.Format(_resourceCulture, Message_DownloadingFile, arg0)
    End Function

    Public Shared Function Message_DownloadingFilesFromSteamPctFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DownloadingFilesFromSteamPct, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_DownloadingFilesFromSteamPct
        End If

        Return String.Format(_resourceCulture, Message_DownloadingFilesFromSteamPct, arg0)
    End Function

    Public Shared Function Message_DownloadingFromUrlPctFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DownloadingFromUrlPct, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_DownloadingFromUrlPct
        End If

        Return String.Format(_resourceCulture, Message_DownloadingFromUrlPct, arg0)
    End Function

    Public Shared Function Message_ErrorDeletingGameServiceFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ErrorDeletingGameService, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_ErrorDeletingGameService
        End If

        Return String.Format(_resourceCulture, Message_ErrorDeletingGameService, arg0)
    End Function

    Public Shared Function Message_ErrorDeletingTeamSpeakServiceFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ErrorDeletingTeamSpeakService, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_ErrorDeletingTeamSpeakService
        End If

        Return String.Format(_resourceCulture, Message_ErrorDeletingTeamSpeakService, arg0)
    End Function

    Public Shared Function Message_ErrorDeletingUserFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ErrorDeletingUser, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_ErrorDeletingUser
        End If

        Return String.Format(_resourceCulture, Message_ErrorDeletingUser, arg0, arg1)
    End Function

    Public Shared Function Message_ExecutingEventScriptsFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ExecutingEventScripts, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_ExecutingEventScripts
        End If

        Return String.Format(_resourceCulture, Message_ExecutingEventScripts, arg0)
    End Function

    Public Shared Function Message_ExtractingFileFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ExtractingFile, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_ExtractingFile
        End If

        Return String.Format(_resourceCulture, Message_ExtractingFile, arg0, arg1)
    End Function

    Public Shared Function Message_ExtractingFileProgressFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ExtractingFileProgress, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_ExtractingFileProgress
        End If

        Return String.Format(_resourceCulture, Message_ExtractingFileProgress, arg0, arg1)
    End Function

    Public Shared Function Message_FileNotFoundFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FileNotFound, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_FileNotFound
        End If

        Return String.Format(_resourceCulture, Message_FileNotFound, arg0)
    End Function

    Public Shared Function Message_FoundFileFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FoundFile, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_FoundFile
        End If

        Return String.Format(_resourceCulture, Message_FoundFile, arg0)
    End Function

    Public Shared Function Message_FoundIPAndPortFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FoundIPAndPort, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_FoundIPAndPort
        End If

        Return String.Format(_resourceCulture, Message_FoundIPAndPort, arg0, arg1)
    End Function

    Public Shared Function Message_GameAndUserDeleteTaskFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameAndUserDeleteTask, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_GameAndUserDeleteTask
        End If

        Return String.Format(_resourceCulture, Message_GameAndUserDeleteTask, arg0, arg1)
    End Function

    Public Shared Function Message_GameDeleteTaskFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameDeleteTask, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_GameDeleteTask
        End If

        Return String.Format(_resourceCulture, Message_GameDeleteTask, arg0, arg1)
    End Function

    Public Shared Function Message_GameServiceNotFoundFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceNotFound, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_GameServiceNotFound
        End If

        Return String.Format(_resourceCulture, Message_GameServiceNotFound, arg0)
    End Function

    Public Shared Function Message_GameServiceUpdateFailedFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceUpdateFailed, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_GameServiceUpdateFailed
        End If

        Return String.Format(_resourceCulture, Message_GameServiceUpdateFailed, arg0)
    End Function

    Public Shared Function Message_GameServiceUpdateStartedFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_GameServiceUpdateStarted, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_GameServiceUpdateStarted
        End If

        Return String.Format(_resourceCulture, Message_GameServiceUpdateStarted, arg0)
    End Function

    Public Shared Function Message_LineNotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_LineNotFound, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_LineNotFound
        End If

        Return String.Format(_resourceCulture, Message_LineNotFound, arg0, arg1)
    End Function

    Public Shared Function Message_ModAlreadyInstalledFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ModAlreadyInstalled, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_ModAlreadyInstalled
        End If

        Return String.Format(_resourceCulture, Message_ModAlreadyInstalled, arg0)
    End Function

    Public Shared Function Message_NoServersFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_NoServersFound, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_NoServersFound
        End If

        Return String.Format(_resourceCulture, Message_NoServersFound, arg0, arg1)
    End Function

    Public Shared Function Message_NoServersFoundWithFilesFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_NoServersFoundWithFiles, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_NoServersFoundWithFiles
        End If

        Return String.Format(_resourceCulture, Message_NoServersFoundWithFiles, arg0, arg1, arg2)
    End Function

    Public Shared Function Message_NoServersSelectedInPackageFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_NoServersSelectedInPackage, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_NoServersSelectedInPackage
        End If

        Return String.Format(_resourceCulture, Message_NoServersSelectedInPackage, arg0)
    End Function

    Public Shared Function Message_NoTeamspeakServersFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_NoTeamspeakServersFound, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_NoTeamspeakServersFound
        End If

        Return String.Format(_resourceCulture, Message_NoTeamspeakServersFound, arg0, arg1)
    End Function

    Public Shared Function Message_PrimaryIpNotConfiguredFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_PrimaryIpNotConfigured, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_PrimaryIpNotConfigured
        End If

        Return String.Format(_resourceCulture, Message_PrimaryIpNotConfigured, arg0)
    End Function

    Public Shared Function Message_RootDirectoryExistsFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_RootDirectoryExists, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_RootDirectoryExists
        End If

        Return String.Format(_resourceCulture, Message_RootDirectoryExists, arg0)
    End Function

    Public Shared Function Message_SavedLocalCopyFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SavedLocalCopy, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_SavedLocalCopy
        End If

        Return String.Format(_resourceCulture, Message_SavedLocalCopy, arg0)
    End Function

    Public Shared Function Message_ServiceRestartedFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ServiceRestarted, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_ServiceRestarted
        End If

        Return String.Format(_resourceCulture, Message_ServiceRestarted, arg0)
    End Function

    Public Shared Function Message_ServiceSkippedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ServiceSkipped, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_ServiceSkipped
        End If

        Return String.Format(_resourceCulture, Message_ServiceSkipped, arg0, arg1)
    End Function

    Public Shared Function Message_ServiceStartedFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ServiceStarted, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_ServiceStarted
        End If

        Return String.Format(_resourceCulture, Message_ServiceStarted, arg0)
    End Function

    Public Shared Function Message_ServiceStoppedFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ServiceStopped, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_ServiceStopped
        End If

        Return String.Format(_resourceCulture, Message_ServiceStopped, arg0)
    End Function

    Public Shared Function Message_SteamDownloadFailedFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SteamDownloadFailed, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_SteamDownloadFailed
        End If

        Return String.Format(_resourceCulture, Message_SteamDownloadFailed, arg0, arg1)
    End Function

    Public Shared Function Message_TeamSpeakServiceNotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_TeamSpeakServiceNotFound, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_TeamSpeakServiceNotFound
        End If

        Return String.Format(_resourceCulture, Message_TeamSpeakServiceNotFound, arg0, arg1)
    End Function

    Public Shared Function Message_UpdatedDeleteTaskFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_UpdatedDeleteTask, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_UpdatedDeleteTask
        End If

        Return String.Format(_resourceCulture, Message_UpdatedDeleteTask, arg0)
    End Function

    Public Shared Function Message_UserNotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_UserNotFound, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_UserNotFound
        End If

        Return String.Format(_resourceCulture, Message_UserNotFound, arg0, arg1)
    End Function

    Public Shared Function Message_VerifyingServiceFormat(ByVal arg0 As Object) As String
        Dim text As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_VerifyingService, CultureInfo.CurrentCulture)
        If (text Is Nothing) Then
            text = Message_VerifyingService
        End If

        Return String.Format(_resourceCulture, Message_VerifyingService, arg0)
    End Function

    Public Class ResourceNames
        Public Const DebugMessage_CreatingDeletionTask As String = "DebugMessage_CreatingDeletionTask"
        Public Const DebugMessage_CreatingTempDir As String = "DebugMessage_CreatingTempDir"
        Public Const DebugMessage_CreatingUserFilesDir As String = "DebugMessage_CreatingUserFilesDir"
        Public Const DebugMessage_CustomPort10ExpressionEvaluated As String = "DebugMessage_CustomPort10ExpressionEvaluated"
        Public Const DebugMessage_CustomPort1ExpressionEvaluated As String = "DebugMessage_CustomPort1ExpressionEvaluated"
        Public Const DebugMessage_CustomPort2ExpressionEvaluated As String = "DebugMessage_CustomPort2ExpressionEvaluated"
        Public Const DebugMessage_CustomPort3ExpressionEvaluated As String = "DebugMessage_CustomPort3ExpressionEvaluated"
        Public Const DebugMessage_CustomPort4ExpressionEvaluated As String = "DebugMessage_CustomPort4ExpressionEvaluated"
        Public Const DebugMessage_CustomPort5ExpressionEvaluated As String = "DebugMessage_CustomPort5ExpressionEvaluated"
        Public Const DebugMessage_CustomPort6ExpressionEvaluated As String = "DebugMessage_CustomPort6ExpressionEvaluated"
        Public Const DebugMessage_CustomPort7ExpressionEvaluated As String = "DebugMessage_CustomPort7ExpressionEvaluated"
        Public Const DebugMessage_CustomPort8ExpressionEvaluated As String = "DebugMessage_CustomPort8ExpressionEvaluated"
        Public Const DebugMessage_CustomPort9ExpressionEvaluated As String = "DebugMessage_CustomPort9ExpressionEvaluated"
        Public Const DebugMessage_DeletingDirectory As String = "DebugMessage_DeletingDirectory"
        Public Const DebugMessage_DeletingDownloadedFile As String = "DebugMessage_DeletingDownloadedFile"
        Public Const DebugMessage_DeletingFastDownloadFiles As String = "DebugMessage_DeletingFastDownloadFiles"
        Public Const DebugMessage_DeletingFile As String = "DebugMessage_DeletingFile"
        Public Const DebugMessage_DeletingServiceFromDatabase As String = "DebugMessage_DeletingServiceFromDatabase"
        Public Const DebugMessage_EmptyService As String = "DebugMessage_EmptyService"
        Public Const DebugMessage_ErrorOccurred As String = "DebugMessage_ErrorOccurred"
        Public Const DebugMessage_ExtractedFile As String = "DebugMessage_ExtractedFile"
        Public Const DebugMessage_ForceRestart As String = "DebugMessage_ForceRestart"
        Public Const DebugMessage_MovingTempDir As String = "DebugMessage_MovingTempDir"
        Public Const DebugMessage_PlayersConnected As String = "DebugMessage_PlayersConnected"
        Public Const DebugMessage_QueryExpressionEvaluated As String = "DebugMessage_QueryExpressionEvaluated"
        Public Const DebugMessage_QueryFailed As String = "DebugMessage_QueryFailed"
        Public Const DebugMessage_RConExpressionEvaluated As String = "DebugMessage_RConExpressionEvaluated"
        Public Const DebugMessage_SavingLocalCopy As String = "DebugMessage_SavingLocalCopy"
        Public Const DebugMessage_SkipPlayersConnected As String = "DebugMessage_SkipPlayersConnected"
        Public Const DebugMessage_UpdatedLines As String = "DebugMessage_UpdatedLines"
        Public Const DebugMessage_UpdatingLines As String = "DebugMessage_UpdatingLines"
        Public Const DebugMessage_WritingConfigFile As String = "DebugMessage_WritingConfigFile"
        Public Const DebugMessage_WroteConfigFile As String = "DebugMessage_WroteConfigFile"
        Public Const Message_BuildingCommanLine As String = "Message_BuildingCommanLine"
        Public Const Message_CantDeleteUser As String = "Message_CantDeleteUser"
        Public Const Message_Chown As String = "Message_Chown"
        Public Const Message_CompressingFilesTo As String = "Message_CompressingFilesTo"
        Public Const Message_ConfiguringService As String = "Message_ConfiguringService"
        Public Const Message_CopyingDirectory As String = "Message_CopyingDirectory"
        Public Const Message_CouldNotAddRemoveLine As String = "Message_CouldNotAddRemoveLine"
        Public Const Message_CouldNotFindIPAndPort As String = "Message_CouldNotFindIPAndPort"
        Public Const Message_CouldNotStartProcess As String = "Message_CouldNotStartProcess"
        Public Const Message_CreatedDeleteTask As String = "Message_CreatedDeleteTask"
        Public Const Message_CreatedDeleteTaskDeleteUser As String = "Message_CreatedDeleteTaskDeleteUser"
        Public Const Message_CreatingGameServer As String = "Message_CreatingGameServer"
        Public Const Message_CreatingTeamSpeakPortMap As String = "Message_CreatingTeamSpeakPortMap"
        Public Const Message_CreatingTeamSpeakService As String = "Message_CreatingTeamSpeakService"
        Public Const Message_DeletedGameService As String = "Message_DeletedGameService"
        Public Const Message_DeletedTeamSpeakService As String = "Message_DeletedTeamSpeakService"
        Public Const Message_DeletedUser As String = "Message_DeletedUser"
        Public Const Message_DeletingFiles As String = "Message_DeletingFiles"
        Public Const Message_DeletingGameService As String = "Message_DeletingGameService"
        Public Const Message_DeletingUser As String = "Message_DeletingUser"
        Public Const Message_DownloadFailed As String = "Message_DownloadFailed"
        Public Const Message_DownloadingFile As String = "Message_DownloadingFile"
        Public Const Message_DownloadingFilesFromSteam As String = "Message_DownloadingFilesFromSteam"
        Public Const Message_DownloadingFilesFromSteamPct As String = "Message_DownloadingFilesFromSteamPct"
        Public Const Message_DownloadingFromUrl As String = "Message_DownloadingFromUrl"
        Public Const Message_DownloadingFromUrlPct As String = "Message_DownloadingFromUrlPct"
        Public Const Message_DownloadScriptDisabled As String = "Message_DownloadScriptDisabled"
        Public Const Message_ErrorDeletingGameService As String = "Message_ErrorDeletingGameService"
        Public Const Message_ErrorDeletingTeamSpeakService As String = "Message_ErrorDeletingTeamSpeakService"
        Public Const Message_ErrorDeletingUser As String = "Message_ErrorDeletingUser"
        Public Const Message_ExecutingDownloadScript As String = "Message_ExecutingDownloadScript"
        Public Const Message_ExecutingEventScripts As String = "Message_ExecutingEventScripts"
        Public Const Message_ExecutingFastDownloadSync As String = "Message_ExecutingFastDownloadSync"
        Public Const Message_ExtractingFile As String = "Message_ExtractingFile"
        Public Const Message_ExtractingFileProgress As String = "Message_ExtractingFileProgress"
        Public Const Message_FileNotFound As String = "Message_FileNotFound"
        Public Const Message_FoundFile As String = "Message_FoundFile"
        Public Const Message_FoundIPAndPort As String = "Message_FoundIPAndPort"
        Public Const Message_GameAndUserDeleteTask As String = "Message_GameAndUserDeleteTask"
        Public Const Message_GameDeleteTask As String = "Message_GameDeleteTask"
        Public Const Message_GameFilesNotAvailable As String = "Message_GameFilesNotAvailable"
        Public Const Message_GameServiceCreated As String = "Message_GameServiceCreated"
        Public Const Message_GameServiceMapPackInstalled As String = "Message_GameServiceMapPackInstalled"
        Public Const Message_GameServiceModInstalled As String = "Message_GameServiceModInstalled"
        Public Const Message_GameServiceModUninstalled As String = "Message_GameServiceModUninstalled"
        Public Const Message_GameServiceMoved As String = "Message_GameServiceMoved"
        Public Const Message_GameServiceNotFound As String = "Message_GameServiceNotFound"
        Public Const Message_GameServiceReinstalled As String = "Message_GameServiceReinstalled"
        Public Const Message_GameServiceUpdateFailed As String = "Message_GameServiceUpdateFailed"
        Public Const Message_GameServiceUpdateInstalled As String = "Message_GameServiceUpdateInstalled"
        Public Const Message_GameServiceUpdateStarted As String = "Message_GameServiceUpdateStarted"
        Public Const Message_KeyNotAvailable As String = "Message_KeyNotAvailable"
        Public Const Message_LineNotFound As String = "Message_LineNotFound"
        Public Const Message_ModAlreadyInstalled As String = "Message_ModAlreadyInstalled"
        Public Const Message_NoServersFound As String = "Message_NoServersFound"
        Public Const Message_NoServersFoundWithFiles As String = "Message_NoServersFoundWithFiles"
        Public Const Message_NoServersSelectedInPackage As String = "Message_NoServersSelectedInPackage"
        Public Const Message_NoTeamspeakServersFound As String = "Message_NoTeamspeakServersFound"
        Public Const Message_PackageIsNotActive As String = "Message_PackageIsNotActive"
        Public Const Message_PrimaryIpNotConfigured As String = "Message_PrimaryIpNotConfigured"
        Public Const Message_RemovingTeamSpeakPortMap As String = "Message_RemovingTeamSpeakPortMap"
        Public Const Message_RootDirectoryExists As String = "Message_RootDirectoryExists"
        Public Const Message_SavedLocalCopy As String = "Message_SavedLocalCopy"
        Public Const Message_SearchingFileSource As String = "Message_SearchingFileSource"
        Public Const Message_SearchingForIP As String = "Message_SearchingForIP"
        Public Const Message_ServiceConfigured As String = "Message_ServiceConfigured"
        Public Const Message_ServiceLimitReached As String = "Message_ServiceLimitReached"
        Public Const Message_ServiceManagerIsNotRunning As String = "Message_ServiceManagerIsNotRunning"
        Public Const Message_ServiceRestarted As String = "Message_ServiceRestarted"
        Public Const Message_ServiceSkipped As String = "Message_ServiceSkipped"
        Public Const Message_ServiceStarted As String = "Message_ServiceStarted"
        Public Const Message_ServiceStopped As String = "Message_ServiceStopped"
        Public Const Message_SlotLimitReached As String = "Message_SlotLimitReached"
        Public Const Message_SteamAccountRequired As String = "Message_SteamAccountRequired"
        Public Const Message_SteamDownloadComplete As String = "Message_SteamDownloadComplete"
        Public Const Message_SteamDownloadFailed As String = "Message_SteamDownloadFailed"
        Public Const Message_SteamUpdateNoFiles As String = "Message_SteamUpdateNoFiles"
        Public Const Message_TeamSpeakServiceNotFound As String = "Message_TeamSpeakServiceNotFound"
        Public Const Message_UpdatedDeleteTask As String = "Message_UpdatedDeleteTask"
        Public Const Message_UploadingToNewServer As String = "Message_UploadingToNewServer"
        Public Const Message_UserNotFound As String = "Message_UserNotFound"
        Public Const Message_VerifyingService As String = "Message_VerifyingService"
        Public Const Message_WritingConfigFiles As String = "Message_WritingConfigFiles"
    End Class
End Class
End Namespace
