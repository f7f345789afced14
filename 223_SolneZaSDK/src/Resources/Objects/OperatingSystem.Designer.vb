Option Strict On
Option Explicit On

Imports System

Namespace Resources.Objects
    
    '''<summary>
    '''  Provides access to localized strings.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class OperatingSystem
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.OperatingSystem"
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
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
                    Global.System.Threading.Monitor.Enter(Global.SolneZa.SDK.Resources.Objects.OperatingSystem.InternalSyncObject)
                    Try 
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.SDK.Resources.Objects.OperatingSystem", GetType(OperatingSystem).Assembly))
                        End If
                    Finally
                        Global.System.Threading.Monitor.Exit(Global.SolneZa.SDK.Resources.Objects.OperatingSystem.InternalSyncObject)
                    End Try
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
        
        '''<summary>
        '''  Looks up a localized string similar to Linux.
        '''</summary>
        Public Shared ReadOnly Property Linux() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Linux", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Linux", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Windows.
        '''</summary>
        Public Shared ReadOnly Property Windows() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Windows", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Windows", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Provides names used by <see cref="OperatingSystem"/>.
        '''</summary>
        Public Class ResourceNames
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Linux As String = "Linux"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Windows As String = "Windows"
            
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
