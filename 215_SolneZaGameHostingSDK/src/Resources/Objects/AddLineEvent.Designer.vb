Imports System.ComponentModel
Imports System.Globalization
Imports System.Reflection
Imports System.Resources
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports SolneZa.SDK.Language

Namespace Resources.Objects

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")> _
    Public Class AddLineEvent
        Private Shared _resourceManager As ResourceManager
        Private Shared _internalSyncObject As Object
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Objects.AddLineEvent"
        Private Shared _resourceCulture As CultureInfo = CultureInfo.InvariantCulture

        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Interlocked.CompareExchange(_internalSyncObject, New Object, Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Public Shared ReadOnly Property ResourceManager() As ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    Monitor.Enter(InternalSyncObject)
                    Try
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Interlocked.Exchange(_resourceManager, New ResourceManager(StringDecoder.Decode(788180852), GetType(AddLineEvent).Assembly))
                        End If
                    Finally
                        Monitor.Exit(InternalSyncObject)
                    End Try
                End If
                Return _resourceManager
            End Get
        End Property

        <EditorBrowsableAttribute(EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set(ByVal value As CultureInfo)
                _resourceCulture = value
            End Set
        End Property

        Public Class ResourceNames
            Public Const Install As String = "Install"
            Public Const Uninstall As String = "Uninstall"
        End Class

        Public Shared ReadOnly Property Install() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Install, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Install, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Uninstall() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Uninstall, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Uninstall, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property
    End Class
End Namespace
