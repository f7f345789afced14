Option Strict On
Option Explicit On

Imports System

Namespace Resources.Objects
    
    '''<summary>
    '''  Provides access to localized strings.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")>  _
    Public Class ProcessPriorityClass
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.ProcessPriorityClass"
        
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
                    Global.System.Threading.Monitor.Enter(Global.SolneZa.SDK.Resources.Objects.ProcessPriorityClass.InternalSyncObject)
                    Try 
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.SDK.Resources.Objects.ProcessPriorityClass", GetType(ProcessPriorityClass).Assembly))
                        End If
                    Finally
                        Global.System.Threading.Monitor.Exit(Global.SolneZa.SDK.Resources.Objects.ProcessPriorityClass.InternalSyncObject)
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
        '''  Looks up a localized string similar to AboveNormal.
        '''</summary>
        Public Shared ReadOnly Property AboveNormal() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "AboveNormal", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("AboveNormal", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to BelowNormal.
        '''</summary>
        Public Shared ReadOnly Property BelowNormal() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "BelowNormal", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("BelowNormal", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to High.
        '''</summary>
        Public Shared ReadOnly Property High() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "High", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("High", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Idle.
        '''</summary>
        Public Shared ReadOnly Property Idle() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Idle", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Idle", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Normal.
        '''</summary>
        Public Shared ReadOnly Property Normal() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Normal", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Normal", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to RealTime.
        '''</summary>
        Public Shared ReadOnly Property RealTime() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "RealTime", Global.System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("RealTime", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property
        
        '''<summary>
        '''  Provides names used by <see cref="ProcessPriorityClass"/>.
        '''</summary>
        Public Class ResourceNames
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const AboveNormal As String = "AboveNormal"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const BelowNormal As String = "BelowNormal"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const High As String = "High"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Idle As String = "Idle"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const Normal As String = "Normal"
            
            '''<summary>
            '''  Define resource names.
            '''</summary>
            Public Const RealTime As String = "RealTime"
            
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
