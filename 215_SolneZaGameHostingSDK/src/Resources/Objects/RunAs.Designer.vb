Option Strict On
Option Explicit On

Imports System.Reflection

Namespace Resources.Objects
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")> _
    Public Class RunAs
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        Private Shared _internalSyncObject As Object
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Objects.RunAs.ResourceNames"
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture

        Public Sub New()
            MyBase.New
        End Sub

        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object, Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property

        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    SyncLock (InternalSyncObject)
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.Objects.RunAs", GetType(RunAs).Assembly))
                        End If
                    End SyncLock
                End If
                Return _resourceManager
            End Get
        End Property

        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set
                _resourceCulture = value
            End Set
        End Property

        Public Shared ReadOnly Property GameUser As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "GameUser", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("GameUser", _resourceCulture)
                End If
                Return message
            End Get
        End Property

        Public Shared ReadOnly Property LocalSystem As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "LocalSystem", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("LocalSystem", _resourceCulture)
                End If
                Return message
            End Get
        End Property

        Public Shared ReadOnly Property SpecificUser As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "SpecificUser", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("SpecificUser", _resourceCulture)
                End If
                Return message
            End Get
        End Property

        Public Shared ReadOnly Property UserPerService As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "UserPerService", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("UserPerService", _resourceCulture)
                End If
                Return message
            End Get
        End Property

        Public Shared ReadOnly Property UserPerUser As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "UserPerUser", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("UserPerUser", _resourceCulture)
                End If
                Return message
            End Get
        End Property

        Public Class ResourceNames
            Public Const GameUser As String = "GameUser"
            Public Const LocalSystem As String = "LocalSystem"
            Public Const SpecificUser As String = "SpecificUser"
            Public Const UserPerService As String = "UserPerService"
            Public Const UserPerUser As String = "UserPerUser"
        End Class
    End Class
End Namespace
