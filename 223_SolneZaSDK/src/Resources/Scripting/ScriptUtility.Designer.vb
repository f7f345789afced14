Option Strict On
Option Explicit On


Namespace Resources.Scripting
'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class ScriptUtility
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Global.System.Object
    
    Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Scripting.ScriptUtility"
    
    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
    
    Public Shared ReadOnly Property InternalSyncObject() As Global.System.Object
        Get
            If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Global.System.Object, Nothing)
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
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392252116), GetType(ScriptUtility).Assembly))
                    End If
                End SyncLock
            End If
            Return _resourceManager
        End Get
    End Property
    
    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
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
    
    Public Shared ReadOnly Property DebugMessage_ErrorExecutingScript() As String
        Get
            Dim by As String = Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Scripting.ScriptUtility._fullClassName, A.a(392252107), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392252107), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property DebugMessage_ErrorExecutingScript2() As String
        Get
            Dim by As String = Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Scripting.ScriptUtility._fullClassName, A.a(392252131), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392252131), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_ErrorExecutingScript() As String
        Get
            Dim by As String = Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Scripting.ScriptUtility._fullClassName, A.a(392252088), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392252088), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared Function DebugMessage_ErrorExecutingScriptFormat(arg0 As Object, arg1 As Object, arg2 As Object) As String
        If Object.ReferenceEquals(Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Scripting.ScriptUtility._fullClassName, A.a(392252107), System.Globalization.CultureInfo.CurrentCulture), Nothing) Then
            Dim dont_care = DebugMessage_ErrorExecutingScript
        End If
        Return String.Format(_resourceCulture, DebugMessage_ErrorExecutingScript, arg0, arg1, arg2)
    End Function
    
    Public Shared Function DebugMessage_ErrorExecutingScript2Format(arg0 As Object, arg1 As Object) As String
        If Object.ReferenceEquals(Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Scripting.ScriptUtility._fullClassName, A.a(392252131), System.Globalization.CultureInfo.CurrentCulture), Nothing) Then
            Dim dont_care = DebugMessage_ErrorExecutingScript2
        End If
        Return String.Format(_resourceCulture, DebugMessage_ErrorExecutingScript2, arg0, arg1)
    End Function
    
    Public Shared Function Message_ErrorExecutingScriptFormat(arg0 As Object) As String
        If Object.ReferenceEquals(Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Scripting.ScriptUtility._fullClassName, A.a(392252088), System.Globalization.CultureInfo.CurrentCulture), Nothing) Then
            Dim dont_care = Message_ErrorExecutingScript
        End If
        Return String.Format(_resourceCulture, Message_ErrorExecutingScript, arg0)
    End Function
    
    Public Class ResourceNames
        
        Public Const DebugMessage_ErrorExecutingScript As String = "DebugMessage_ErrorExecutingScript"
        
        Public Const DebugMessage_ErrorExecutingScript2 As String = "DebugMessage_ErrorExecutingScript2"
        
        Public Const Message_ErrorExecutingScript As String = "Message_ErrorExecutingScript"
        
    End Class
    
End Class
End Namespace
