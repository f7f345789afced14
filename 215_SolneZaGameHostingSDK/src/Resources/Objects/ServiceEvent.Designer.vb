Option Explicit On
Option Infer Off
Option Strict On

Imports System.ComponentModel
Imports System.Globalization
Imports System.Resources
Imports System.Threading
Imports SolneZa.SDK.Language

Namespace Resources.Objects
<System.CodeDom.Compiler.GeneratedCode("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), DebuggerNonUserCode()>  _
Public Class ServiceEvent
   
   Private Shared _resourceManager As ResourceManager
   
   Private Shared _internalSyncObject As Object
   
   Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Objects.ServiceEvent"
   
   Private Shared _resourceCulture As CultureInfo = CultureInfo.InvariantCulture
   
   Public Sub New() 
      MyBase.New
   End Sub
   
   Public Shared ReadOnly Property InternalSyncObject() As Object
      Get
         If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
            Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
         End If
         Return _internalSyncObject
      End Get
   End Property
   
   <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>  _
   Public Shared ReadOnly Property ResourceManager() As ResourceManager
      Get
         If Object.ReferenceEquals(_resourceManager, Nothing) Then
            Monitor.Enter(InternalSyncObject)
            Try 
               If Object.ReferenceEquals(_resourceManager, Nothing) Then
                  Interlocked.Exchange(Of ResourceManager)(_resourceManager, New ResourceManager("SolneZa.GameHosting.SDK.Resources.Objects.ServiceEvent", GetType(ServiceEvent).Assembly))
               End If
            Finally
               Monitor.Exit(InternalSyncObject)
            End Try
         End If
         Return _resourceManager
      End Get
   End Property
   
   <EditorBrowsableAttribute(EditorBrowsableState.Advanced)>  _
   Public Shared Property Culture() As CultureInfo
      Get
         Return _resourceCulture
      End Get
      Set
         _resourceCulture = value
      End Set
   End Property
   
   Public Shared ReadOnly Property AfterCreate() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterCreate", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterCreate", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterDelete() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterDelete", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterDelete", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterEnable() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterEnable", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterEnable", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterFastDownloadSync() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterFastDownloadSync", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterFastDownloadSync", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterGameSwitch() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterGameSwitch", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterGameSwitch", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterModExtractFiles() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterModExtractFiles", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterModExtractFiles", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterModInstall() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterModInstall", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterModInstall", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterModUninstall() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterModUninstall", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterModUninstall", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterModUpdate() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterModUpdate", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterModUpdate", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterMove() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterMove", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterMove", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterReinstall() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterReinstall", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterReinstall", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterStart() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterStart", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterStart", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterSteamUpdate() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterSteamUpdate", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterSteamUpdate", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterStop() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterStop", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterStop", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterSuspend() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterSuspend", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterSuspend", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterTeamSpeakCreate() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterTeamSpeakCreate", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterTeamSpeakCreate", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterTeamSpeakDelete() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterTeamSpeakDelete", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterTeamSpeakDelete", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterUpdateInstall() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterUpdateInstall", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterUpdateInstall", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterUpgradeDowngrade() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterUpgradeDowngrade", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterUpgradeDowngrade", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterWorkshopInstall() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterWorkshopInstall", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterWorkshopInstall", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterWorkshopUninstall() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterWorkshopUninstall", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterWorkshopUninstall", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property AfterWorkshopUpdate() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "AfterWorkshopUpdate", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("AfterWorkshopUpdate", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeCreate() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeCreate", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeCreate", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeDelete() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeDelete", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeDelete", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeEnabled() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeEnabled", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeEnabled", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeFastDownloadSync() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeFastDownloadSync", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeFastDownloadSync", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeGameSwitch() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeGameSwitch", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeGameSwitch", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeModInstall() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeModInstall", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeModInstall", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeModUninstall() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeModUninstall", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeModUninstall", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeModUpdate() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeModUpdate", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeModUpdate", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeMove() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeMove", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeMove", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeReinstall() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeReinstall", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeReinstall", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeStart() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeStart", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeStart", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeSteamAutoUpdate() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeSteamAutoUpdate", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeSteamAutoUpdate", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeSteamUpdate() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeSteamUpdate", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeSteamUpdate", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeStop() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeStop", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeStop", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeSuspend() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeSuspend", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeSuspend", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeUpdateInstall() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeUpdateInstall", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeUpdateInstall", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeWorkshopAutoUpdate() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeWorkshopAutoUpdate", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeWorkshopAutoUpdate", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeWorkshopInstall() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeWorkshopInstall", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeWorkshopInstall", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property BeforeWorkshopUpdate() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "BeforeWorkshopUpdate", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("BeforeWorkshopUpdate", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property ConfigViolation() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "ConfigViolation", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("ConfigViolation", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property CustomAction() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "CustomAction", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("CustomAction", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property CustomIcon() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "CustomIcon", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("CustomIcon", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property CustomQuery() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "CustomQuery", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("CustomQuery", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property CustomRCon() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "CustomRCon", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("CustomRCon", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property GlobalRecurringTask() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "GlobalRecurringTask", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("GlobalRecurringTask", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property None() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "None", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("None", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property ProcessCrashed() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "ProcessCrashed", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("ProcessCrashed", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property QueryFailed() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "QueryFailed", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("QueryFailed", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   Public Shared ReadOnly Property QueryMonitoring() As String
      Get
         Dim translatedResource As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "QueryMonitoring", System.Globalization.CultureInfo.CurrentCulture)
         If Object.ReferenceEquals(translatedResource, Nothing) Then
            Return  _
               ResourceManager.GetString("QueryMonitoring", _resourceCulture)
         Else
            Return translatedResource
         End If
      End Get
   End Property
   
   
   ''' <summary>
   '''Returns the resource names 
   '''</summary>
   Public Class ResourceNames   
      
      Public Const AfterCreate As String = "AfterCreate"
      
      Public Const AfterDelete As String = "AfterDelete"
      
      Public Const AfterEnable As String = "AfterEnable"
      
      Public Const AfterFastDownloadSync As String = "AfterFastDownloadSync"
      
      Public Const AfterGameSwitch As String = "AfterGameSwitch"
      
      Public Const AfterModExtractFiles As String = "AfterModExtractFiles"
      
      Public Const AfterModInstall As String = "AfterModInstall"
      
      Public Const AfterModUninstall As String = "AfterModUninstall"
      
      Public Const AfterModUpdate As String = "AfterModUpdate"
      
      Public Const AfterMove As String = "AfterMove"
      
      Public Const AfterReinstall As String = "AfterReinstall"
      
      Public Const AfterStart As String = "AfterStart"
      
      Public Const AfterSteamUpdate As String = "AfterSteamUpdate"
      
      Public Const AfterStop As String = "AfterStop"
      
      Public Const AfterSuspend As String = "AfterSuspend"
      
      Public Const AfterTeamSpeakCreate As String = "AfterTeamSpeakCreate"
      
      Public Const AfterTeamSpeakDelete As String = "AfterTeamSpeakDelete"
      
      Public Const AfterUpdateInstall As String = "AfterUpdateInstall"
      
      Public Const AfterUpgradeDowngrade As String = "AfterUpgradeDowngrade"
      
      Public Const AfterWorkshopInstall As String = "AfterWorkshopInstall"
      
      Public Const AfterWorkshopUninstall As String = "AfterWorkshopUninstall"
      
      Public Const AfterWorkshopUpdate As String = "AfterWorkshopUpdate"
      
      Public Const BeforeCreate As String = "BeforeCreate"
      
      Public Const BeforeDelete As String = "BeforeDelete"
      
      Public Const BeforeEnabled As String = "BeforeEnabled"
      
      Public Const BeforeFastDownloadSync As String = "BeforeFastDownloadSync"
      
      Public Const BeforeGameSwitch As String = "BeforeGameSwitch"
      
      Public Const BeforeModInstall As String = "BeforeModInstall"
      
      Public Const BeforeModUninstall As String = "BeforeModUninstall"
      
      Public Const BeforeModUpdate As String = "BeforeModUpdate"
      
      Public Const BeforeMove As String = "BeforeMove"
      
      Public Const BeforeReinstall As String = "BeforeReinstall"
      
      Public Const BeforeStart As String = "BeforeStart"
      
      Public Const BeforeSteamAutoUpdate As String = "BeforeSteamAutoUpdate"
      
      Public Const BeforeSteamUpdate As String = "BeforeSteamUpdate"
      
      Public Const BeforeStop As String = "BeforeStop"
      
      Public Const BeforeSuspend As String = "BeforeSuspend"
      
      Public Const BeforeUpdateInstall As String = "BeforeUpdateInstall"
      
      Public Const BeforeWorkshopAutoUpdate As String = "BeforeWorkshopAutoUpdate"
      
      Public Const BeforeWorkshopInstall As String = "BeforeWorkshopInstall"
      
      Public Const BeforeWorkshopUpdate As String = "BeforeWorkshopUpdate"
      
      Public Const ConfigViolation As String = "ConfigViolation"
      
      Public Const CustomAction As String = "CustomAction"
      
      Public Const CustomIcon As String = "CustomIcon"
      
      Public Const CustomQuery As String = "CustomQuery"
      
      Public Const CustomRCon As String = "CustomRCon"
      
      Public Const GlobalRecurringTask As String = "GlobalRecurringTask"
      
      Public Const None As String = "None"
      
      Public Const ProcessCrashed As String = "ProcessCrashed"
      
      Public Const QueryFailed As String = "QueryFailed"
      
      Public Const QueryMonitoring As String = "QueryMonitoring"
      
      
      Public Sub New() 
         MyBase.New
      End Sub
   End Class
   
End Class
End Namespace
