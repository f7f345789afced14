Option Strict On
Option Explicit On


Namespace Resources.Objects
'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class UserType
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Global.System.Object
    
    Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.UserType"
    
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
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392250452), GetType(UserType).Assembly))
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
    
    Public Shared ReadOnly Property Admin() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserType._fullClassName, A.a(392250443), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392250443), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property SubAdmin() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserType._fullClassName, A.a(392250495), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392250495), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property User() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserType._fullClassName, A.a(392250478), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392250478), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Class ResourceNames
        
        Public Const Admin As String = "Admin"
        
        Public Const SubAdmin As String = "SubAdmin"
        
        Public Const User As String = "User"
        
    End Class
    
End Class
End Namespace
