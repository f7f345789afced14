Option Strict On
Option Explicit On


Namespace Resources.Objects
'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class UserStatus
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Global.System.Object
    
    Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.UserStatus"
    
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
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392250508), GetType(UserStatus).Assembly))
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
    
    Public Shared ReadOnly Property Active() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserStatus._fullClassName, A.a(392254708), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392254708), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Suspended() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserStatus._fullClassName, A.a(392254697), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392254697), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Class ResourceNames
        
        Public Const Active As String = "Active"
        
        Public Const Suspended As String = "Suspended"
        
    End Class
    
End Class
End Namespace
