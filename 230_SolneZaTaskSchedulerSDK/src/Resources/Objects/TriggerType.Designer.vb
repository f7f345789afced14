Option Strict On
Option Explicit On

Imports System
Imports System.Globalization

Namespace Resources.Objects

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class TriggerType

        Private Shared _resourceManager As Global.System.Resources.ResourceManager

        Private Shared _internalSyncObject As Object

        Private Shared _fullClassName As String = GetType(TriggerType).FullName

        Private Shared _resourceCulture As CultureInfo = CultureInfo.InvariantCulture

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Public Sub New()
            MyBase.New()
        End Sub

        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Dim newInternalSyncObject As Object = New Object
                    Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, newInternalSyncObject, Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property

        ''' <summary>
        '''  Returns the cached ResourceManager instance used by this class.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    SyncLock InternalSyncObject
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.TaskScheduler.SDK.Resources.Objects.TriggerType", GetType(TriggerType).Assembly))
                        End If
                    End SyncLock
                End If
                Return _resourceManager
            End Get
        End Property

        ''' <summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set(ByVal value As CultureInfo)
                _resourceCulture = value
            End Set
        End Property

        ''' <summary>
        '''  Looks up a localized string similar to Daily.
        ''' </summary>
        Public Shared ReadOnly Property Daily() As String
            Get
                Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, ResourceNames.Daily, Globalization.CultureInfo.CurrentCulture)
                If translatedText Is Nothing Then Return ResourceManager.GetString(ResourceNames.Daily, _resourceCulture) Else Return translatedText
            End Get
        End Property

        ''' <summary>
        '''  Looks up a localized string similar to Monthly.
        ''' </summary>
        Public Shared ReadOnly Property Monthly() As String
            Get
                Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, ResourceNames.Monthly, Globalization.CultureInfo.CurrentCulture)
                If translatedText Is Nothing Then Return ResourceManager.GetString(ResourceNames.Monthly, _resourceCulture) Else Return translatedText
            End Get
        End Property

        ''' <summary>
        '''  Looks up a localized string similar to One time..
        ''' </summary>
        Public Shared ReadOnly Property OneTime() As String
            Get
                Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, ResourceNames.OneTime, Globalization.CultureInfo.CurrentCulture)
                If translatedText Is Nothing Then Return ResourceManager.GetString(ResourceNames.OneTime, _resourceCulture) Else Return translatedText
            End Get
        End Property

        ''' <summary>
        '''  Looks up a localized string similar to Weekly.
        ''' </summary>
        Public Shared ReadOnly Property Weekly() As String
            Get
                Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, ResourceNames.Weekly, Globalization.CultureInfo.CurrentCulture)
                If translatedText Is Nothing Then Return ResourceManager.GetString(ResourceNames.Weekly, _resourceCulture) Else Return translatedText
            End Get
        End Property

        Public Class ResourceNames

            Public Const Daily As String = "Daily"

            Public Const Monthly As String = "Monthly"

            Public Const OneTime As String = "OneTime"

            Public Const Weekly As String = "Weekly"

        End Class

    End Class

End Namespace
