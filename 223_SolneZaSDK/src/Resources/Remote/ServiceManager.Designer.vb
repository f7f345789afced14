Option Strict On
Option Explicit On


Namespace Resources.Remote
'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class ServiceManager
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Global.System.Object
    
    Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Remote.ServiceManager"
    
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
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392252351), GetType(ServiceManager).Assembly))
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
    
    Public Shared ReadOnly Property Message_CouldNotConnect() As String
        Get
            Dim by As String = Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Remote.ServiceManager._fullClassName, A.a(392252338), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392252338), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_InvalidOperation() As String
        Get
            Dim by As String = Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Remote.ServiceManager._fullClassName, A.a(392252244), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392252244), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared Function Message_CouldNotConnectFormat(arg0 As Object, arg1 As Object) As String
        If Object.ReferenceEquals(Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Remote.ServiceManager._fullClassName, A.a(392252338), System.Globalization.CultureInfo.CurrentCulture), Nothing) Then
            Dim dont_care = Message_CouldNotConnect
        End If
        Return String.Format(_resourceCulture, Message_CouldNotConnect, arg0, arg1)
    End Function
    
    Public Class ResourceNames
        
        Public Const Message_CouldNotConnect As String = "Message_CouldNotConnect"
        
        Public Const Message_InvalidOperation As String = "Message_InvalidOperation"
        
    End Class
    
End Class
End Namespace
