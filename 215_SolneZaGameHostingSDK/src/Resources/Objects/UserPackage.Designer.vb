Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel

Namespace Resources.Objects
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class UserPackage
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Objects.UserPackage"
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Call Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object, Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    SyncLock InternalSyncObject
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Call Global.System.Threading.Interlocked.Exchange(Of Global.System.Resources.ResourceManager)(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.Objects.UserPackage", GetType(UserPackage).Assembly))
                        End If
                    End SyncLock
                End If
                Return _resourceManager
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the culture used for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set
                _resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property Message_NotEnoughGameSlots() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotEnoughGameSlots", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_NotEnoughGameSlots = ResourceManager.GetString("Message_NotEnoughGameSlots", _resourceCulture)
                Else
                    Message_NotEnoughGameSlots = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_NotEnoughServices() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotEnoughServices", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_NotEnoughServices = ResourceManager.GetString("Message_NotEnoughServices", _resourceCulture)
                Else
                    Message_NotEnoughServices = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_NotEnoughTeamSpeakSlots() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotEnoughTeamSpeakSlots", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_NotEnoughTeamSpeakSlots = ResourceManager.GetString("Message_NotEnoughTeamSpeakSlots", _resourceCulture)
                Else
                    Message_NotEnoughTeamSpeakSlots = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_NotEnoughVoiceSlots() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotEnoughVoiceSlots", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_NotEnoughVoiceSlots = ResourceManager.GetString("Message_NotEnoughVoiceSlots", _resourceCulture)
                Else
                    Message_NotEnoughVoiceSlots = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_PackageMoreSlotsAvailableHint() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_PackageMoreSlotsAvailableHint", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_PackageMoreSlotsAvailableHint = ResourceManager.GetString("Message_PackageMoreSlotsAvailableHint", _resourceCulture)
                Else
                    Message_PackageMoreSlotsAvailableHint = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_PackageServicesAvailableHint() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_PackageServicesAvailableHint", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_PackageServicesAvailableHint = ResourceManager.GetString("Message_PackageServicesAvailableHint", _resourceCulture)
                Else
                    Message_PackageServicesAvailableHint = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_PackageSlotsAvailableHint() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_PackageSlotsAvailableHint", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_PackageSlotsAvailableHint = ResourceManager.GetString("Message_PackageSlotsAvailableHint", _resourceCulture)
                Else
                    Message_PackageSlotsAvailableHint = translationResult
                End If
            End Get
        End Property
        
        Public Shared Function Message_NotEnoughGameSlotsFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotEnoughGameSlots", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim temp As String = Message_NotEnoughGameSlots
            End If
            Return String.Format(_resourceCulture, Message_NotEnoughGameSlots, arg0, arg1)
        End Function
        
        Public Shared Function Message_NotEnoughTeamSpeakSlotsFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotEnoughTeamSpeakSlots", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim temp As String = Message_NotEnoughTeamSpeakSlots
            End If
            Return String.Format(_resourceCulture, Message_NotEnoughTeamSpeakSlots, arg0, arg1)
        End Function
        
        Public Shared Function Message_NotEnoughVoiceSlotsFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotEnoughVoiceSlots", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim temp As String = Message_NotEnoughVoiceSlots
            End If
            Return String.Format(_resourceCulture, Message_NotEnoughVoiceSlots, arg0, arg1)
        End Function
        
        Public Shared Function Message_PackageMoreSlotsAvailableHintFormat(ByVal arg0 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_PackageMoreSlotsAvailableHint", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim temp As String = Message_PackageMoreSlotsAvailableHint
            End If
            Return String.Format(_resourceCulture, Message_PackageMoreSlotsAvailableHint, arg0)
        End Function
        
        Public Shared Function Message_PackageServicesAvailableHintFormat(ByVal arg0 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_PackageServicesAvailableHint", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim temp As String = Message_PackageServicesAvailableHint
            End If
            Return String.Format(_resourceCulture, Message_PackageServicesAvailableHint, arg0)
        End Function
        
        Public Shared Function Message_PackageSlotsAvailableHintFormat(ByVal arg0 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_PackageSlotsAvailableHint", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim temp As String = Message_PackageSlotsAvailableHint
            End If
            Return String.Format(_resourceCulture, Message_PackageSlotsAvailableHint, arg0)
        End Function
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Class ResourceNames
            
            Public Const Message_NotEnoughGameSlots As String = "Message_NotEnoughGameSlots"
            
            Public Const Message_NotEnoughServices As String = "Message_NotEnoughServices"
            
            Public Const Message_NotEnoughTeamSpeakSlots As String = "Message_NotEnoughTeamSpeakSlots"
            
            Public Const Message_NotEnoughVoiceSlots As String = "Message_NotEnoughVoiceSlots"
            
            Public Const Message_PackageMoreSlotsAvailableHint As String = "Message_PackageMoreSlotsAvailableHint"
            
            Public Const Message_PackageServicesAvailableHint As String = "Message_PackageServicesAvailableHint"
            
            Public Const Message_PackageSlotsAvailableHint As String = "Message_PackageSlotsAvailableHint"
            
            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
