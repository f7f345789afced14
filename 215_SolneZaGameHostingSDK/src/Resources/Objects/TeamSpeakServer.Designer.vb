Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel

Namespace Resources.Objects
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class TeamSpeakServer
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Objects.TeamSpeakServer"
        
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
                            Call Global.System.Threading.Interlocked.Exchange(Of Global.System.Resources.ResourceManager)(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.Objects.TeamSpeakServer", GetType(TeamSpeakServer).Assembly))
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
        
        Public Shared ReadOnly Property Message_DatacenterDelete() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_DatacenterDelete", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_DatacenterDelete = ResourceManager.GetString("Message_DatacenterDelete", _resourceCulture)
                Else
                    Message_DatacenterDelete = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_DeleteConfirm() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_DeleteConfirm", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_DeleteConfirm = ResourceManager.GetString("Message_DeleteConfirm", _resourceCulture)
                Else
                    Message_DeleteConfirm = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_DeleteError() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_DeleteError", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_DeleteError = ResourceManager.GetString("Message_DeleteError", _resourceCulture)
                Else
                    Message_DeleteError = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_DeleteErrorServicesExist() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_DeleteErrorServicesExist", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_DeleteErrorServicesExist = ResourceManager.GetString("Message_DeleteErrorServicesExist", _resourceCulture)
                Else
                    Message_DeleteErrorServicesExist = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_NotFound() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotFound", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_NotFound = ResourceManager.GetString("Message_NotFound", _resourceCulture)
                Else
                    Message_NotFound = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_Saved() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_Saved", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_Saved = ResourceManager.GetString("Message_Saved", _resourceCulture)
                Else
                    Message_Saved = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_SaveError() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_SaveError", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_SaveError = ResourceManager.GetString("Message_SaveError", _resourceCulture)
                Else
                    Message_SaveError = translationResult
                End If
            End Get
        End Property
        
        Public Shared Function Message_NotFoundFormat(ByVal arg0 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotFound", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim temp As String = Message_NotFound
            End If
            Return String.Format(_resourceCulture, Message_NotFound, arg0)
        End Function
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Class ResourceNames
            
            Public Const Message_DatacenterDelete As String = "Message_DatacenterDelete"
            
            Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"
            
            Public Const Message_DeleteError As String = "Message_DeleteError"
            
            Public Const Message_DeleteErrorServicesExist As String = "Message_DeleteErrorServicesExist"
            
            Public Const Message_NotFound As String = "Message_NotFound"
            
            Public Const Message_Saved As String = "Message_Saved"
            
            Public Const Message_SaveError As String = "Message_SaveError"
            
            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
