Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel

Namespace Resources.Objects
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class UniquePorts
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Objects.UniquePorts"
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Call Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object, Nothing)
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
                            Call Global.System.Threading.Interlocked.Exchange(Of Global.System.Resources.ResourceManager)(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.Objects.UniquePorts", GetType(UniquePorts).Assembly))
                        End If
                    End SyncLock
                End If
                Return _resourceManager
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the culture used for all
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
        
        Public Shared ReadOnly Property Datacenter() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Datacenter", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Datacenter = ResourceManager.GetString("Datacenter", _resourceCulture)
                Else
                    Datacenter = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Server() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Server", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Server = ResourceManager.GetString("Server", _resourceCulture)
                Else
                    Server = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property ServerIp() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "ServerIp", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    ServerIp = ResourceManager.GetString("ServerIp", _resourceCulture)
                Else
                    ServerIp = translationResult
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Universal() As String
            Get
                Dim translationResult As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Universal", System.Globalization.CultureInfo.CurrentCulture)
                If (translationResult Is Nothing) Then
                    Universal = ResourceManager.GetString("Universal", _resourceCulture)
                Else
                    Universal = translationResult
                End If
            End Get
        End Property
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Class ResourceNames
            
            Public Const Datacenter As String = "Datacenter"
            
            Public Const Server As String = "Server"
            
            Public Const ServerIp As String = "ServerIp"
            
            Public Const Universal As String = "Universal"
            
            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
