Imports System.ComponentModel
Imports System.Globalization
Imports System.Reflection
Imports System.Resources
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports SolneZa.SDK.Language

Namespace Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")> _
    Public Class FastDownload
        Private Shared _resourceManager As ResourceManager
        Private Shared _internalSyncObject As Object
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.FastDownload"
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
                            Interlocked.Exchange(_resourceManager, New ResourceManager(StringDecoder.Decode(788173420), GetType(FastDownload).Assembly))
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
            Public Const Message_AvailableSpace As String = "Message_AvailableSpace"
            Public Const Message_CantSaveFileExceedQuota As String = "Message_CantSaveFileExceedQuota"
            Public Const Message_CompressingFile As String = "Message_CompressingFile"
            Public Const Message_ConvertingDatabase As String = "Message_ConvertingDatabase"
            Public Const Message_DeletedFile As String = "Message_DeletedFile"
            Public Const Message_DeletingFiles As String = "Message_DeletingFiles"
            Public Const Message_DownloadingCurrentConfig As String = "Message_DownloadingCurrentConfig"
            Public Const Message_FastDownloadDisabledGame As String = "Message_FastDownloadDisabledGame"
            Public Const Message_FastDownloadDisabledProvider As String = "Message_FastDownloadDisabledProvider"
            Public Const Message_FastDownloadDisabledServer As String = "Message_FastDownloadDisabledServer"
            Public Const Message_FastDownloadSyncComplete As String = "Message_FastDownloadSyncComplete"
            Public Const Message_FoundFiles As String = "Message_FoundFiles"
            Public Const Message_NoFilesDeleted As String = "Message_NoFilesDeleted"
            Public Const Message_NoFilesSaved As String = "Message_NoFilesSaved"
            Public Const Message_Processing As String = "Message_Processing"
            Public Const Message_SavedModifiedFile As String = "Message_SavedModifiedFile"
            Public Const Message_SavedNewFile As String = "Message_SavedNewFile"
            Public Const Message_SearchingFiles As String = "Message_SearchingFiles"
            Public Const Message_SearchingNewModifiedFiles As String = "Message_SearchingNewModifiedFiles"
            Public Const Message_UsedSpace As String = "Message_UsedSpace"
            Public Const Message_UsedSpaceLimit As String = "Message_UsedSpaceLimit"
        End Class

        Public Shared ReadOnly Property Message_AvailableSpace() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_AvailableSpace, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_AvailableSpace, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_CantSaveFileExceedQuota() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CantSaveFileExceedQuota, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_CantSaveFileExceedQuota, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_CompressingFile() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CompressingFile, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_CompressingFile, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_ConvertingDatabase() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_ConvertingDatabase, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_ConvertingDatabase, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_DeletedFile() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DeletedFile, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_DeletedFile, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_DeletingFiles() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DeletingFiles, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_DeletingFiles, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_DownloadingCurrentConfig() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DownloadingCurrentConfig, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_DownloadingCurrentConfig, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_FastDownloadDisabledGame() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FastDownloadDisabledGame, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_FastDownloadDisabledGame, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_FastDownloadDisabledProvider() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FastDownloadDisabledProvider, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_FastDownloadDisabledProvider, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_FastDownloadDisabledServer() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FastDownloadDisabledServer, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_FastDownloadDisabledServer, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_FastDownloadSyncComplete() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FastDownloadSyncComplete, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_FastDownloadSyncComplete, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_FoundFiles() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FoundFiles, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_FoundFiles, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_NoFilesDeleted() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_NoFilesDeleted, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_NoFilesDeleted, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_NoFilesSaved() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_NoFilesSaved, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_NoFilesSaved, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_Processing() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_Processing, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_Processing, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_SavedModifiedFile() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SavedModifiedFile, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_SavedModifiedFile, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_SavedNewFile() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SavedNewFile, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_SavedNewFile, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_SearchingFiles() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SearchingFiles, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_SearchingFiles, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_SearchingNewModifiedFiles() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SearchingNewModifiedFiles, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_SearchingNewModifiedFiles, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_UsedSpace() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_UsedSpace, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_UsedSpace, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Message_UsedSpaceLimit() As String
            Get
                Dim translation As String = LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_UsedSpaceLimit, Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translation, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Message_UsedSpaceLimit, _resourceCulture)
                Else
                    Return translation
                End If
            End Get
        End Property

        Public Shared Function Message_AvailableSpaceFormat(ByVal arg0 As Object) As String
            If Object.ReferenceEquals(LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_AvailableSpace, Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim fmt As String = Message_AvailableSpace
            End If
            Return String.Format(_resourceCulture, Message_AvailableSpace, arg0)
        End Function

        Public Shared Function Message_CantSaveFileExceedQuotaFormat(ByVal arg0 As Object) As String
            If Object.ReferenceEquals(LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CantSaveFileExceedQuota, Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim fmt As String = Message_CantSaveFileExceedQuota
            End If
            Return String.Format(_resourceCulture, Message_CantSaveFileExceedQuota, arg0)
        End Function

        Public Shared Function Message_CompressingFileFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            If Object.ReferenceEquals(LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_CompressingFile, Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim fmt As String = Message_CompressingFile
            End If
            Return String.Format(_resourceCulture, Message_CompressingFile, arg0, arg1)
        End Function

        Public Shared Function Message_DeletedFileFormat(ByVal arg0 As Object) As String
            If Object.ReferenceEquals(LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_DeletedFile, Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim fmt As String = Message_DeletedFile
            End If
            Return String.Format(_resourceCulture, Message_DeletedFile, arg0)
        End Function

        Public Shared Function Message_FastDownloadDisabledGameFormat(ByVal arg0 As Object) As String
            If Object.ReferenceEquals(LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FastDownloadDisabledGame, Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim fmt As String = Message_FastDownloadDisabledGame
            End If
            Return String.Format(_resourceCulture, Message_FastDownloadDisabledGame, arg0)
        End Function

        Public Shared Function Message_FastDownloadDisabledServerFormat(ByVal arg0 As Object) As String
            If Object.ReferenceEquals(LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FastDownloadDisabledServer, Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim fmt As String = Message_FastDownloadDisabledServer
            End If
            Return String.Format(_resourceCulture, Message_FastDownloadDisabledServer, arg0)
        End Function

        Public Shared Function Message_FoundFilesFormat(ByVal arg0 As Object) As String
            If Object.ReferenceEquals(LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_FoundFiles, Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim fmt As String = Message_FoundFiles
            End If
            Return String.Format(_resourceCulture, Message_FoundFiles, arg0)
        End Function

        Public Shared Function Message_ProcessingFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) As String
            If Object.ReferenceEquals(LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_Processing, Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim fmt As String = Message_Processing
            End If
            Return String.Format(_resourceCulture, Message_Processing, arg0, arg1, arg2)
        End Function

        Public Shared Function Message_SavedModifiedFileFormat(ByVal arg0 As Object) As String
            If Object.ReferenceEquals(LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SavedModifiedFile, Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim fmt As String = Message_SavedModifiedFile
            End If
            Return String.Format(_resourceCulture, Message_SavedModifiedFile, arg0)
        End Function

        Public Shared Function Message_SavedNewFileFormat(ByVal arg0 As Object) As String
            If Object.ReferenceEquals(LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_SavedNewFile, Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim fmt As String = Message_SavedNewFile
            End If
            Return String.Format(_resourceCulture, Message_SavedNewFile, arg0)
        End Function

        Public Shared Function Message_UsedSpaceFormat(ByVal arg0 As Object) As String
            If Object.ReferenceEquals(LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_UsedSpace, Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim fmt As String = Message_UsedSpace
            End If
            Return String.Format(_resourceCulture, Message_UsedSpace, arg0)
        End Function

        Public Shared Function Message_UsedSpaceLimitFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            If Object.ReferenceEquals(LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Message_UsedSpaceLimit, Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim fmt As String = Message_UsedSpaceLimit
            End If
            Return String.Format(_resourceCulture, Message_UsedSpaceLimit, arg0, arg1)
        End Function
    End Class
End Namespace
