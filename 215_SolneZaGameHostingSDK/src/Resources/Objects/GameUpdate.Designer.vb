Option Strict On
Option Explicit On

Imports System.Reflection

Namespace Resources.Objects
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class GameUpdate
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        Private Shared _internalSyncObject As Object
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Objects.GameUpdate.ResourceNames"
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
                            System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.Objects.GameUpdate", GetType(GameUpdate).Assembly))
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

        Public Shared ReadOnly Property Message_DeleteConfirm As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "Message_DeleteConfirm", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("Message_DeleteConfirm", _resourceCulture)
                End If
                Return message
            End Get
        End Property

        Public Shared ReadOnly Property Message_DeleteError As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "Message_DeleteError", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("Message_DeleteError", _resourceCulture)
                End If
                Return message
            End Get
        End Property

        Public Shared ReadOnly Property Message_NotFound As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "Message_NotFound", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("Message_NotFound", _resourceCulture)
                End If
                Return message
            End Get
        End Property
        Public Shared Function Message_NotFoundFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "Message_NotFound", Global.System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then Dim Message_NotFound As String = GameUpdate.Message_NotFound
            Return String.Format(_resourceCulture, Message_NotFound, arg0, arg1)
        End Function

        Public Shared ReadOnly Property Message_Saved As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "Message_Saved", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("Message_Saved", _resourceCulture)
                End If
                Return message
            End Get
        End Property
        Public Shared ReadOnly Property Message_SaveError As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "Message_SaveError", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("Message_SaveError", _resourceCulture)
                End If
                Return message
            End Get
        End Property

        Public Shared ReadOnly Property Message_UpdateIsInstalledCantDelete As String
            Get
                Dim message As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText([Assembly].GetExecutingAssembly.FullName, _fullClassName, "Message_UpdateIsInstalledCantDelete", Global.System.Globalization.CultureInfo.CurrentCulture)
                If message Is Nothing Then
                    Return ResourceManager.GetString("Message_UpdateIsInstalledCantDelete", _resourceCulture)
                End If
                Return message
            End Get
        End Property

        Public Class ResourceNames
            Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"
            Public Const Message_DeleteError As String = "Message_DeleteError"
            Public Const Message_NotFound As String = "Message_NotFound"
            Public Const Message_Saved As String = "Message_Saved"
            Public Const Message_SaveError As String = "Message_SaveError"
            Public Const Message_UpdateIsInstalledCantDelete As String = "Message_UpdateIsInstalledCantDelete"
        End Class
    End Class
End Namespace
