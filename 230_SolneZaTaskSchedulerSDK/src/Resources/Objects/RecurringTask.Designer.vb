Option Strict On
Option Explicit On


Namespace Resources.Objects

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class RecurringTask

        Private Shared _resourceManager As Global.System.Resources.ResourceManager

        Private Shared _internalSyncObject As Object

        Private Shared _fullClassName As String = "SolneZa.TaskScheduler.SDK.Resources.Objects.RecurringTask"

        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture

        Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Dim tempSyncObject As Object = New Object
                    Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, tempSyncObject, Nothing)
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
                            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SolneZa.TaskScheduler.SDK.Resources.Objects.RecurringTask", GetType(RecurringTask).Assembly)
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, temp)
                        End If
                    End SyncLock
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
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                _resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Getter for resource string with the name "Message_DeleteConfirm"
        '''</summary>
        '''<returns>Are you sure you want to delete the task "{0}"?</returns>
        Public Shared ReadOnly Property Message_DeleteConfirm() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_DeleteConfirm", Globalization.CultureInfo.CurrentCulture)
                If ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_DeleteConfirm", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property

        '''<summary>
        '''  Getter for resource string with the name "Message_DeleteError"
        '''</summary>
        '''<returns>An error occurred trying to delete the task.</returns>
        Public Shared ReadOnly Property Message_DeleteError() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_DeleteError", Globalization.CultureInfo.CurrentCulture)
                If ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_DeleteError", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property

        '''<summary>
        '''  Getter for resource string with the name "Message_NotFound"
        '''</summary>
        '''<returns>The task "{0}" was not found.</returns>
        Public Shared ReadOnly Property Message_NotFound() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_NotFound", Globalization.CultureInfo.CurrentCulture)
                If ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_NotFound", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property

        '''<summary>
        '''  Getter for resource string with the name "Message_Saved"
        '''</summary>
        '''<returns>The task information has been saved successfully.</returns>
        Public Shared ReadOnly Property Message_Saved() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_Saved", Globalization.CultureInfo.CurrentCulture)
                If ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_Saved", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property

        '''<summary>
        '''  Getter for resource string with the name "Message_SaveError"
        '''</summary>
        '''<returns>An error occurred trying to save the task information.</returns>
        Public Shared ReadOnly Property Message_SaveError() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_SaveError", Globalization.CultureInfo.CurrentCulture)
                If ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_SaveError", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property

        '''<summary>
        '''  Getter for resource string with the name "Message_StepsRequired"
        '''</summary>
        '''<returns>At least one step must be defined for the recurring task.</returns>
        Public Shared ReadOnly Property Message_StepsRequired() As String
            Get
                Dim translatedText As String = Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_StepsRequired", Globalization.CultureInfo.CurrentCulture)
                If ReferenceEquals(translatedText, Nothing) Then
                    Return ResourceManager.GetString("Message_StepsRequired", _resourceCulture)
                Else
                    Return translatedText
                End If
            End Get
        End Property

        '''<summary>
        '''  Formats resource string with the name "Message_NotFound"
        '''</summary>
        '''<param name="arg0">The task ID that could not be found.</param>
        '''<returns>The task "{0}" was not found.</returns>
        Public Shared Function Message_NotFoundFormat(ByVal arg0 As Object) As String
            If ReferenceEquals(Global.SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_NotFound", Globalization.CultureInfo.CurrentCulture), Nothing) Then
                Dim unused1 As String = Message_NotFound
            End If
            Return String.Format(_resourceCulture, Message_NotFound, arg0)
        End Function

        Public Class ResourceNames

            Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"

            Public Const Message_DeleteError As String = "Message_DeleteError"

            Public Const Message_NotFound As String = "Message_NotFound"

            Public Const Message_Saved As String = "Message_Saved"

            Public Const Message_SaveError As String = "Message_SaveError"

            Public Const Message_StepsRequired As String = "Message_StepsRequired"

        End Class

    End Class

End Namespace
