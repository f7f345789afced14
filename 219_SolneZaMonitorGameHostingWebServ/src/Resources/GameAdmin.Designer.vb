Namespace Resources
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class GameAdmin

        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        Private Shared _internalSyncObject As Object
        Private Shared _fullClassName As String = "SolneZa.Monitor.GameHosting.WebServices.Resources.GameAdmin"
        Private Shared _resourceCulture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture

        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Dim newObject As New Object()
                    System.Threading.Interlocked.CompareExchange(_internalSyncObject, newObject, Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    System.Threading.Monitor.Enter(InternalSyncObject)
                    Try
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Dim temp As New Global.System.Resources.ResourceManager("SolneZa.Monitor.GameHosting.WebServices.Resources.GameAdmin", GetType(GameAdmin).Assembly)
                            System.Threading.Interlocked.Exchange(_resourceManager, temp)
                        End If
                    Finally
                        System.Threading.Monitor.Exit(InternalSyncObject)
                    End Try
                End If
                Return _resourceManager
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                _resourceCulture = value
            End Set
        End Property

        Public Shared ReadOnly Property Command_SteamGuardRequest() As String
            Get
                Dim translatedResult = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Command_SteamGuardRequest, System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedResult, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Command_SteamGuardRequest, _resourceCulture)
                Else
                    Return translatedResult
                End If
            End Get
        End Property

        Public Shared ReadOnly Property QStatResult() As String
            Get
                Dim translatedResult = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.QStatResult, System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedResult, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.QStatResult, _resourceCulture)
                Else
                    Return translatedResult
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Command_WindowsVirtualServerFormat() As String
            Get
                Dim translatedResult = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Command_WindowsVirtualServerFormat, System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedResult, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Command_WindowsVirtualServerFormat, _resourceCulture)
                Else
                    Return translatedResult
                End If
            End Get
        End Property

        Public Shared ReadOnly Property Command_UnixVirtualServerFormat() As String
            Get
                Dim translatedResult = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Command_UnixVirtualServerFormat, System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedResult, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.Command_UnixVirtualServerFormat, _resourceCulture)
                Else
                    Return translatedResult
                End If
            End Get
        End Property

        Public Shared ReadOnly Property SteamCmdDcSyncWindowsDirectory() As String
            Get
                Dim translatedResult = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.SteamCmdDcSyncWindowsDirectory, System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedResult, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.SteamCmdDcSyncWindowsDirectory, _resourceCulture)
                Else
                    Return translatedResult
                End If
            End Get
        End Property

        Public Shared ReadOnly Property SteamCmdDcSyncLinuxDirectory() As String
            Get
                Dim translatedResult = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.SteamCmdDcSyncLinuxDirectory, System.Globalization.CultureInfo.CurrentCulture)
                If Object.ReferenceEquals(translatedResult, Nothing) Then
                    Return ResourceManager.GetString(ResourceNames.SteamCmdDcSyncLinuxDirectory, _resourceCulture)
                Else
                    Return translatedResult
                End If
            End Get
        End Property

        Public Shared Function Command_SteamGuardRequestFormat(arg0 As Object, arg1 As Object) As String
            Dim translated = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.Command_SteamGuardRequest, System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translated, Nothing) Then
                Dim x = Command_SteamGuardRequest
            End If
            Return String.Format(_resourceCulture, Command_SteamGuardRequest, arg0, arg1)
        End Function

        Public Shared Function QStatResultFormat(arg0 As Object, arg1 As Object, arg2 As Object, arg3 As Object, arg4 As Object, arg5 As Object, arg6 As Object, arg7 As Object, arg8 As Object, arg9 As Object, arg10 As Object, arg11 As Object, arg12 As Object, arg13 As Object, arg14 As Object) As String
            Dim translated = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, ResourceNames.QStatResult, System.Globalization.CultureInfo.CurrentCulture)
            If Object.ReferenceEquals(translated, Nothing) Then
                Dim x = QStatResult
            End If
            Return String.Format(_resourceCulture, QStatResult, arg0, arg1, arg2, arg3, arg4, arg5, arg6, arg7, arg8, arg9, arg10, arg11, arg12, arg13, arg14)
        End Function

        Public Class ResourceNames

            Public Const Command_SteamGuardRequest As String = "Command_SteamGuardRequest"

            Public Const QStatResult As String = "QStatResult"

            Public Const Command_WindowsVirtualServerFormat As String = "Command_WindowsVirtualServerFormat"

            Public Const Command_UnixVirtualServerFormat As String = "Command_UnixVirtualServerFormat"

            Public Const SteamCmdDcSyncWindowsDirectory As String = "SteamCmdDcSyncWindowsDirectory"

            Public Const SteamCmdDcSyncLinuxDirectory As String = "SteamCmdDcSyncLinuxDirectory"

        End Class

    End Class
End Namespace
