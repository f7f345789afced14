Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel

Namespace Resources.Objects
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")>  _
    Public Class TeamSpeakService
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Objects.TeamSpeakService"
        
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
                            Call Global.System.Threading.Interlocked.Exchange(Of Global.System.Resources.ResourceManager)(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.Objects.TeamSpeakService", GetType(TeamSpeakService).Assembly))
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
        
        Public Shared ReadOnly Property Message_CouldNotConnect() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_CouldNotConnect", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_CouldNotConnect = ResourceManager.GetString("Message_CouldNotConnect", _resourceCulture)
                Else
                    Message_CouldNotConnect = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_CouldNotDeleteService() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_CouldNotDeleteService", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_CouldNotDeleteService = ResourceManager.GetString("Message_CouldNotDeleteService", _resourceCulture)
                Else
                    Message_CouldNotDeleteService = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_DeletedFromDatabase() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_DeletedFromDatabase", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Message_DeletedFromDatabase = ResourceManager.GetString("Message_DeletedFromDatabase", _resourceCulture)
                Else
                    Message_DeletedFromDatabase = translationResult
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
        
        Public Shared Function Message_CouldNotConnectFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_CouldNotConnect", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim temp As String = Message_CouldNotConnect
            End If
            Return String.Format(_resourceCulture, Message_CouldNotConnect, arg0, arg1, arg2)
        End Function
        
        Public Shared Function Message_CouldNotDeleteServiceFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_CouldNotDeleteService", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim temp As String = Message_CouldNotDeleteService
            End If
            Return String.Format(_resourceCulture, Message_CouldNotDeleteService, arg0, arg1)
        End Function
        
        Public Shared Function Message_NotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_NotFound", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim temp As String = Message_NotFound
            End If
            Return String.Format(_resourceCulture, Message_NotFound, arg0, arg1)
        End Function
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Class ResourceNames
            
            Public Const Message_CouldNotConnect As String = "Message_CouldNotConnect"
            
            Public Const Message_CouldNotDeleteService As String = "Message_CouldNotDeleteService"
            
            Public Const Message_DeletedFromDatabase As String = "Message_DeletedFromDatabase"
            
            Public Const Message_NotFound As String = "Message_NotFound"
            
            Public Const Message_Saved As String = "Message_Saved"
            
            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
