Option Strict On
Option Explicit On

Namespace Resources.Objects
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Partial Public Class ScriptEngine
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Object
    
    Private Shared _fullClassName As String = A.a(392256527)
    
    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
    
    Public Shared ReadOnly Property InternalSyncObject() As Object
        Get
            If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                Dim tempSyncObject As Object = New Object
                Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, tempSyncObject, Nothing)
            End If
            Return _internalSyncObject
        End Get
    End Property
    
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(_resourceManager, Nothing) Then
                SyncLock InternalSyncObject
                    If Object.ReferenceEquals(_resourceManager, Nothing) Then
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392250332), GetType(ScriptEngine).Assembly))
                    End If
                End SyncLock
            End If
            Return _resourceManager
        End Get
    End Property
    
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return _resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            _resourceCulture = value
        End Set
    End Property
    
    Public Shared ReadOnly Property Message_ScriptEngineNotFound() As String
        Get
            Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392250323), Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392250323), _resourceCulture)
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared Function Message_ScriptEngineNotFoundFormat(ByVal arg0 As Object) As String
        Dim exception As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392250323), Global.System.Globalization.CultureInfo.CurrentCulture)
        If Object.ReferenceEquals(exception, Nothing) Then
            Dim defaultValue As String = Message_ScriptEngineNotFound
        End If
        Return String.Format(_resourceCulture, Message_ScriptEngineNotFound, arg0)
    End Function
    
    Public Class ResourceNames
        
        Public Const Message_ScriptEngineNotFound As String = "Message_ScriptEngineNotFound"
        
    End Class
    
End Class
End Namespace
