Namespace Resources.Objects
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")>  _
    Public Class Game
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Objects.Game"
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
        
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
                        SyncLock  InternalSyncObject
                        If Object.ReferenceEquals(_resourceManager,Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.Objects.Game", GetType(Game).Assembly))
                        End If
                        End SyncLock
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
        
        Public Shared ReadOnly Property Message_DeleteConfirm() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_DeleteConfirm", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Message_DeleteConfirm", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_DeleteErrorServicesExist() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_DeleteErrorServicesExist", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Message_DeleteErrorServicesExist", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_DeleteErrorTemplateInUse() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_DeleteErrorTemplateInUse", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Message_DeleteErrorTemplateInUse", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_GameImported() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_GameImported", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Message_GameImported", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_GameImportedUpdated() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_GameImportedUpdated", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Message_GameImportedUpdated", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_GameImportFileRequired() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_GameImportFileRequired", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Message_GameImportFileRequired", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_NotFound() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_NotFound", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Message_NotFound", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_Saved() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_Saved", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Message_Saved", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_SaveError() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_SaveError", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Message_SaveError", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Shared ReadOnly Property Message_SaveErrorTemplateInUse() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_SaveErrorTemplateInUse", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Message_SaveErrorTemplateInUse", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property
        
        Public Shared Function Message_GameImportedFormat(ByVal arg0 As Object) As String
            If object.ReferenceEquals(SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_GameImported", Globalization.CultureInfo.CurrentCulture), Nothing) Then
                    Dim x = Message_GameImported
            End If
            Return String.Format(_resourceCulture, Message_GameImported, arg0)
        End Function
        
        Public Shared Function Message_GameImportedUpdatedFormat(ByVal arg0 As Object) As String
            If object.ReferenceEquals(SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_GameImportedUpdated", Globalization.CultureInfo.CurrentCulture), Nothing) Then
                    Dim x = Message_GameImportedUpdated
            End If
            Return String.Format(_resourceCulture, Message_GameImportedUpdated, arg0)
        End Function
        
        Public Shared Function Message_NotFoundFormat(ByVal arg0 As Object) As String
            If object.ReferenceEquals(SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_NotFound", Globalization.CultureInfo.CurrentCulture), Nothing) Then
                    Dim x = Message_NotFound
            End If
            Return String.Format(_resourceCulture, Message_NotFound, arg0)
        End Function
        
        Public Shared ReadOnly Property Validator_GameId() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Validator_GameId", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Validator_GameId", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Validator_ServiceId() As String
            Get
                Dim temp = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Validator_ServiceId", Globalization.CultureInfo.CurrentCulture)
                If object.ReferenceEquals(temp, Nothing) Then
                    Return ResourceManager.GetString("Validator_ServiceId", _resourceCulture)
                Else
                    Return temp
                End If
            End Get
        End Property

        Public Class ResourceNames
            
            Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"
            
            Public Const Message_DeleteErrorServicesExist As String = "Message_DeleteErrorServicesExist"
            
            Public Const Message_DeleteErrorTemplateInUse As String = "Message_DeleteErrorTemplateInUse"
            
            Public Const Message_GameImported As String = "Message_GameImported"
            
            Public Const Message_GameImportedUpdated As String = "Message_GameImportedUpdated"
            
            Public Const Message_GameImportFileRequired As String = "Message_GameImportFileRequired"
            
            Public Const Message_NotFound As String = "Message_NotFound"
            
            Public Const Message_Saved As String = "Message_Saved"
            
            Public Const Message_SaveError As String = "Message_SaveError"
            
            Public Const Message_SaveErrorTemplateInUse As String = "Message_SaveErrorTemplateInUse"
            
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
