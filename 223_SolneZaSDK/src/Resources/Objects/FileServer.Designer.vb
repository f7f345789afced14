Option Strict On
Option Explicit On
Imports System
Imports System.Globalization
Namespace Resources.Objects
<System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
 System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class FileServer
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Object
    
    Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.FileServer"
    
    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
    
    Public Shared ReadOnly Property InternalSyncObject() As Object
        Get
            If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
            End If
            Return _internalSyncObject
        End Get
    End Property
    
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(_resourceManager, Nothing) Then
                Global.System.Threading.Monitor.Enter(InternalSyncObject)
                Try 
                    If Object.ReferenceEquals(_resourceManager, Nothing) Then
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392255826), GetType(FileServer).Assembly))
                    End If
                Finally
                    Global.System.Threading.Monitor.Exit(InternalSyncObject)
                End Try
            End If
            Return _resourceManager
        End Get
    End Property
    
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return _resourceCulture
        End Get
        Set
            _resourceCulture = value
        End Set
    End Property
    
    Public Shared ReadOnly Property Message_DeleteConfirm() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392254551), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392254551), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_DeleteError() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392254587), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392254587), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_FileServerInUse() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255817), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255817), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_NotFound() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392256454), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392256454), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_Saved() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255139), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255139), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_SaveError() As String
        Get
            Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392254731), CultureInfo.CurrentCulture)
            
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392254731), _resourceCulture)
                
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared Function Message_NotFoundFormat(ByVal arg0 As Object) As String
        Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392256454), CultureInfo.CurrentCulture)
            
        If Object.ReferenceEquals(translatedText, Nothing) Then
            Dim tmpTranslatedText As String = Message_NotFound
        End If
        
        Return String.Format(_resourceCulture, Message_NotFound, New Object() {arg0})
    End Function
    
    Public Class ResourceNames
        
        Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"
        
        Public Const Message_DeleteError As String = "Message_DeleteError"
        
        Public Const Message_FileServerInUse As String = "Message_FileServerInUse"
        
        Public Const Message_NotFound As String = "Message_NotFound"
        
        Public Const Message_Saved As String = "Message_Saved"
        
        Public Const Message_SaveError As String = "Message_SaveError"
        
    End Class
    
End Class
End Namespace
