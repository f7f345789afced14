Option Strict On
Option Explicit On

Imports System.Reflection

Namespace Resources.Objects
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class MapPackType
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        Private Shared _internalSyncObject As Object
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Objects.MapPackType.ResourceNames"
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
                            System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.Objects.MapPackType", GetType(MapPackType).Assembly))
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

        Public Shared ReadOnly Property CompressedMapFiles As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "CompressedMapFiles", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("CompressedMapFiles", _resourceCulture)
                End If
                Return message
            End Get
        End Property

        Public Shared ReadOnly Property MapFileList As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "MapFileList", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("MapFileList", _resourceCulture)
                End If
                Return message
            End Get
        End Property

        Public Class ResourceNames
            Public Const CompressedMapFiles As String = "CompressedMapFiles"
            Public Const MapFileList As String = "MapFileList"
        End Class
    End Class
End Namespace
