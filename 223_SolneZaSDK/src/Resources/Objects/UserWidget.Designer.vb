Option Strict On
Option Explicit On


Namespace Resources.Objects
'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class UserWidget
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Global.System.Object
    
    Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.UserWidget"
    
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
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392250420), GetType(UserWidget).Assembly))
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
    
    Public Shared ReadOnly Property Message_ModuleRequired() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserWidget._fullClassName, A.a(392250411), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392250411), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_Saved() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserWidget._fullClassName, A.a(392255139), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392255139), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_SaveError() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserWidget._fullClassName, A.a(392254731), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392254731), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_WidgetRequired() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserWidget._fullClassName, A.a(392252364), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392252364), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Class ResourceNames
        
        Public Const Message_ModuleRequired As String = "Message_ModuleRequired"
        
        Public Const Message_Saved As String = "Message_Saved"
        
        Public Const Message_SaveError As String = "Message_SaveError"
        
        Public Const Message_WidgetRequired As String = "Message_WidgetRequired"
        
    End Class
    
End Class
End Namespace
