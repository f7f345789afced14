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
    Public Class AddLineType
        Private Shared _resourceManager As ResourceManager
        Private Shared _internalSyncObject As Object
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Objects.AddLineType"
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
                            Interlocked.Exchange(_resourceManager, New ResourceManager(StringDecoder.Decode(788180689), GetType(AddLineType).Assembly))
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
            Public Const AfterFindLine As String = "AfterFindLine"
            Public Const BeforeFindLine As String = "BeforeFindLine"
            Public Const EndOfFile As String = "EndOfFile"
            Public Const ReplaceLine As String = "ReplaceLine"
            Public Const StartOfFile As String = "StartOfFile"
        End Class

        Public Shared ReadOnly Property AfterFindLine() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.AfterFindLine, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.AfterFindLine, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property BeforeFindLine() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.BeforeFindLine, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.BeforeFindLine, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property EndOfFile() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.EndOfFile, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.EndOfFile, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property ReplaceLine() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.ReplaceLine, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.ReplaceLine, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property StartOfFile() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.StartOfFile, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.StartOfFile, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property
    End Class
End Namespace
