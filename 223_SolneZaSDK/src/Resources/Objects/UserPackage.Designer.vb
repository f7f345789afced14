Option Strict On
Option Explicit On


Namespace Resources.Objects
'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class UserPackage
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Global.System.Object
    
    Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.UserPackage"
    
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
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392250566), GetType(UserPackage).Assembly))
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
    
    Public Shared ReadOnly Property Message_DeleteConfirm() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserPackage._fullClassName, A.a(392254551), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392254551), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_DeleteError() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserPackage._fullClassName, A.a(392254587), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392254587), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_Enabled() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserPackage._fullClassName, A.a(392251291), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392251291), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_EnabledAll() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserPackage._fullClassName, A.a(392250189), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392250189), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_NotFound() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserPackage._fullClassName, A.a(392256454), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392256454), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_Saved() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserPackage._fullClassName, A.a(392255139), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392255139), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_SaveError() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserPackage._fullClassName, A.a(392254731), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392254731), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_Suspended() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserPackage._fullClassName, A.a(392250827), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392250827), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_SuspendedAll() As String
        Get
            Dim by As String = SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserPackage._fullClassName, A.a(392250226), System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(by, Nothing) Then
                Return ResourceManager.GetString(A.a(392250226), _resourceCulture)
            Else
                Return by
            End If
        End Get
    End Property
    
    Public Shared Function Message_NotFoundFormat(arg0 As Object) As String
        If Object.ReferenceEquals(SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, Global.SolneZa.SDK.Resources.Objects.UserPackage._fullClassName, A.a(392256454), System.Globalization.CultureInfo.CurrentCulture), Nothing) Then
            Dim dont_care = Message_NotFound
        End If
        Return String.Format(_resourceCulture, Message_NotFound, arg0)
    End Function
    
    Public Class ResourceNames
        
        Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"
        
        Public Const Message_DeleteError As String = "Message_DeleteError"
        
        Public Const Message_Enabled As String = "Message_Enabled"
        
        Public Const Message_EnabledAll As String = "Message_EnabledAll"
        
        Public Const Message_NotFound As String = "Message_NotFound"
        
        Public Const Message_Saved As String = "Message_Saved"
        
        Public Const Message_SaveError As String = "Message_SaveError"
        
        Public Const Message_Suspended As String = "Message_Suspended"
        
        Public Const Message_SuspendedAll As String = "Message_SuspendedAll"
        
    End Class
    
End Class
End Namespace
