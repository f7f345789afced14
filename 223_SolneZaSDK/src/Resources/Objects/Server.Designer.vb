Option Strict On
Option Explicit On

Namespace Resources.Objects
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class Server
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Object
    
    Private Shared _fullClassName As String = A.a(392250350)
    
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
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392250245), GetType(Server).Assembly))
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
    
    Public Shared ReadOnly Property Message_DeleteConfirm() As String
        Get
            Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392254551), Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392254551), _resourceCulture)
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_DeleteErrorVirtualServersExist() As String
        Get
            Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392250296), Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392250296), _resourceCulture)
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_EnabledAll() As String
        Get
            Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392250189), Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392250189), _resourceCulture)
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_NotFound() As String
        Get
            Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392256454), Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392256454), _resourceCulture)
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_Saved() As String
        Get
            Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392255139), Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392255139), _resourceCulture)
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_SaveError() As String
        Get
            Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392254731), Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392254731), _resourceCulture)
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Message_SuspendedAll() As String
        Get
            Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392250226), Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392250226), _resourceCulture)
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Xml_LinuxConfigFile() As String
        Get
            Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392250137), Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392250137), _resourceCulture)
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared ReadOnly Property Xml_WindowsConfigFile() As String
        Get
            Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392250175), Global.System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translatedText, Nothing) Then
                Return ResourceManager.GetString(A.a(392250175), _resourceCulture)
            Else
                Return translatedText
            End If
        End Get
    End Property
    
    Public Shared Function Message_NotFoundFormat(ByVal arg0 As Object) As String
        Dim exception As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392256454), Global.System.Globalization.CultureInfo.CurrentCulture)
        If Object.ReferenceEquals(exception, Nothing) Then
            Dim defaultValue As String = Message_NotFound
        End If
        Return String.Format(_resourceCulture, Message_NotFound, arg0)
    End Function
    
    Public Shared Function Xml_LinuxConfigFileFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object, ByVal arg5 As Object) As String
        Dim exception As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392250137), Global.System.Globalization.CultureInfo.CurrentCulture)
        If Object.ReferenceEquals(exception, Nothing) Then
            Dim defaultValue As String = Xml_LinuxConfigFile
        End If
        Return String.Format(_resourceCulture, Xml_LinuxConfigFile, arg0, arg1, arg2, arg3, arg4, arg5)
    End Function
    
    Public Shared Function Xml_WindowsConfigFileFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object, ByVal arg5 As Object) As String
        Dim exception As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Global.System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392250175), Global.System.Globalization.CultureInfo.CurrentCulture)
        If Object.ReferenceEquals(exception, Nothing) Then
            Dim defaultValue As String = Xml_WindowsConfigFile
        End If
        Return String.Format(_resourceCulture, Xml_WindowsConfigFile, arg0, arg1, arg2, arg3, arg4, arg5)
    End Function
    
    Public Class ResourceNames
        
        Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"
        
        Public Const Message_DeleteErrorVirtualServersExist As String = "Message_DeleteErrorVirtualServersExist"
        
        Public Const Message_EnabledAll As String = "Message_EnabledAll"
        
        Public Const Message_NotFound As String = "Message_NotFound"
        
        Public Const Message_Saved As String = "Message_Saved"
        
        Public Const Message_SaveError As String = "Message_SaveError"
        
        Public Const Message_SuspendedAll As String = "Message_SuspendedAll"
        
        Public Const Xml_LinuxConfigFile As String = "Xml_LinuxConfigFile"
        
        Public Const Xml_WindowsConfigFile As String = "Xml_WindowsConfigFile"
        
    End Class
    
End Class
End Namespace
