Option Strict On
Option Explicit On

Imports System

Namespace Resources.Objects
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class ServiceStatus
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.ServiceStatus"
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject,Nothing) Then
                    Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(),Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager,Nothing) Then
                    Global.System.Threading.Monitor.Enter(InternalSyncObject)
                    Try 
                        If Object.ReferenceEquals(_resourceManager,Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(A.a(392249701), GetType(ServiceStatus).Assembly))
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
        
        Public Shared ReadOnly Property Disabled() As String
            Get
                Dim translatedResource as String = SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392249779), Globalization.CultureInfo.CurrentCulture)
                If (translatedResource Is Nothing) then
                    Return ResourceManager.GetString(A.a(392249779), _resourceCulture)
                Else
                    Return translatedResource
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Processing() As String
            Get
                Dim translatedResource as String = SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392249624), Globalization.CultureInfo.CurrentCulture)
                If (translatedResource Is Nothing) then
                    Return ResourceManager.GetString(A.a(392249624), _resourceCulture)
                Else
                    Return translatedResource
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Running() As String
            Get
                Dim translatedResource as String = SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392249609), Globalization.CultureInfo.CurrentCulture)
                If (translatedResource Is Nothing) then
                    Return ResourceManager.GetString(A.a(392249609), _resourceCulture)
                Else
                    Return translatedResource
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property StartError() As String
            Get
                Dim translatedResource as String = SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392249659), Globalization.CultureInfo.CurrentCulture)
                If (translatedResource Is Nothing) then
                    Return ResourceManager.GetString(A.a(392249659), _resourceCulture)
                Else
                    Return translatedResource
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Starting() As String
            Get
                Dim translatedResource as String = SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392249640), Globalization.CultureInfo.CurrentCulture)
                If (translatedResource Is Nothing) then
                    Return ResourceManager.GetString(A.a(392249640), _resourceCulture)
                Else
                    Return translatedResource
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Stopped() As String
            Get
                Dim translatedResource as String = SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392249563), Globalization.CultureInfo.CurrentCulture)
                If (translatedResource Is Nothing) then
                    Return ResourceManager.GetString(A.a(392249563), _resourceCulture)
                Else
                    Return translatedResource
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Stopping() As String
            Get
                Dim translatedResource as String = SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392249549), Globalization.CultureInfo.CurrentCulture)
                If (translatedResource Is Nothing) then
                    Return ResourceManager.GetString(A.a(392249549), _resourceCulture)
                Else
                    Return translatedResource
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Unknown() As String
            Get
                Dim translatedResource as String = SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, A.a(392249596), Globalization.CultureInfo.CurrentCulture)
                If (translatedResource Is Nothing) then
                    Return ResourceManager.GetString(A.a(392249596), _resourceCulture)
                Else
                    Return translatedResource
                End If
            End Get
        End Property
        
        '''<summary>
        '''  An object containing string keys to the defined resources in this class.
        '''</summary>
        Public Class ResourceNames
            
            '''<summary>
            '''  resourceNames.Disabled = "Disabled";
            '''</summary>
            Public Const Disabled As String = "Disabled"
            
            '''<summary>
            '''  resourceNames.Processing = "Processing";
            '''</summary>
            Public Const Processing As String = "Processing"
            
            '''<summary>
            '''  resourceNames.Running = "Running";
            '''</summary>
            Public Const Running As String = "Running"
            
            '''<summary>
            '''  resourceNames.StartError = "StartError";
            '''</summary>
            Public Const StartError As String = "StartError"
            
            '''<summary>
            '''  resourceNames.Starting = "Starting";
            '''</summary>
            Public Const Starting As String = "Starting"
            
            '''<summary>
            '''  resourceNames.Stopped = "Stopped";
            '''</summary>
            Public Const Stopped As String = "Stopped"
            
            '''<summary>
            '''  resourceNames.Stopping = "Stopping";
            '''</summary>
            Public Const Stopping As String = "Stopping"
            
            '''<summary>
            '''  resourceNames.Unknown = "Unknown";
            '''</summary>
            Public Const Unknown As String = "Unknown"
            
            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
