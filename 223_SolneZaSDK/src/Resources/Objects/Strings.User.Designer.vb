Imports System.ComponentModel
Imports System.Reflection
Imports System.Resources
Imports System.Threading
Imports SolneZa.SDK.Language

Namespace Resources.Objects
	''' <summary>
	'''   A strongly-typed resource class, for looking up localized strings, etc.
	''' </summary>
	<CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")>
	<DebuggerNonUserCodeAttribute()>
	Public Class User
		Private Shared _resourceManager As ResourceManager

		Private Shared _internalSyncObject As Object

		Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.User"

		Private Shared _resourceCulture As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

		Public Shared ReadOnly Property InternalSyncObject As Object
			Get
				If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
					Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
				End If

				Return _internalSyncObject
			End Get
		End Property

		''' <summary>
		'''   Returns the cached ResourceManager instance used by this class.
		''' </summary>
		<EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Advanced)>
		Public Shared ReadOnly Property ResourceManager As ResourceManager
			Get
				If Object.ReferenceEquals(_resourceManager, Nothing) Then
					Monitor.Enter(InternalSyncObject)

					Try
						If Object.ReferenceEquals(_resourceManager, Nothing) Then
							Interlocked.Exchange(_resourceManager, New ResourceManager("SolneZa.SDK.WebSdk", GetType(User).Assembly))
						End If
					Finally
						Monitor.Exit(InternalSyncObject)
					End Try
				End If

				Return _resourceManager
			End Get
		End Property

		''' <summary>
		'''   Overrides the current thread's CurrentUICulture property for all
		'''   resource lookups using this strongly typed resource class.
		''' </summary>
		<EditorBrowsableAttribute(ComponentModel.EditorBrowsableState.Advanced)>
		Public Shared Property Culture As Globalization.CultureInfo
			Get
				Return _resourceCulture
			End Get
			Set
				_resourceCulture = Value
			End Set
		End Property

		Public Shared ReadOnly Property Message_AlreadyExists As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_AlreadyExists), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_AlreadyExists), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_CantDeleteSelf As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_CantDeleteSelf), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_CantDeleteSelf), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_CantDeleteUserHasServices As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_CantDeleteUserHasServices), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_CantDeleteUserHasServices), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_CustomPasswordValidation As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_CustomPasswordValidation), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_CustomPasswordValidation), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_DeleteConfirm As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_DeleteConfirm), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_DeleteConfirm), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_DeletedUser As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_DeletedUser), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_DeletedUser), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_DeleteError As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_DeleteError), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_DeleteError), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_DeleteSubUserConfirm As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_DeleteSubUserConfirm), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_DeleteSubUserConfirm), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_EmailNotValid As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_EmailNotValid), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_EmailNotValid), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_Enabled As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_Enabled), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_Enabled), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_EnabledAll As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_EnabledAll), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_EnabledAll), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_IdOrEmailNotFound As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_IdOrEmailNotFound), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_IdOrEmailNotFound), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_NewPasswordRecoverySent As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_NewPasswordRecoverySent), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_NewPasswordRecoverySent), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_NotFound As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_NotFound), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_NotFound), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_PasswordLength As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordLength), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_PasswordLength), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_PasswordNonAlphaNumericCharacters As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordNonAlphaNumericCharacters), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_PasswordNonAlphaNumericCharacters), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_PasswordNumericCharacters As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordNumericCharacters), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_PasswordNumericCharacters), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_PasswordRecoveryCodeExpired As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordRecoveryCodeExpired), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_PasswordRecoveryCodeExpired), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_PasswordRecoveryCodeInvalid As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordRecoveryCodeInvalid), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_PasswordRecoveryCodeInvalid), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_PasswordRecoveryCodeSent As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordRecoveryCodeSent), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_PasswordRecoveryCodeSent), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_PasswordRecoverySent As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordRecoverySent), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_PasswordRecoverySent), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_PasswordRequired As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordRequired), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_PasswordRequired), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_PasswordUpperCaseCharacters As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordUpperCaseCharacters), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_PasswordUpperCaseCharacters), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_Saved As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_Saved), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_Saved), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_SavedSelf As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_SavedSelf), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_SavedSelf), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_SaveError As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_SaveError), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_SaveError), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_Suspended As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_Suspended), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_Suspended), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_SuspendedAll As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_SuspendedAll), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_SuspendedAll), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_TwoStepDisabled As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_TwoStepDisabled), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_TwoStepDisabled), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_UserNameAlreadyExists As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_UserNameAlreadyExists), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_UserNameAlreadyExists), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_UserNameNotValid As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_UserNameNotValid), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_UserNameNotValid), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared ReadOnly Property Message_UserNameRequired As String
			Get
				Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_UserNameRequired), Globalization.CultureInfo.CurrentCulture)

				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString(NameOf(Message_UserNameRequired), _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property

		Public Shared Function Message_AlreadyExistsFormat(arg0 As Object) As String
			Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_AlreadyExists), Globalization.CultureInfo.CurrentCulture)

			If Object.ReferenceEquals(translatedText, Nothing) Then
				Dim temp As String = Message_AlreadyExists
			End If

			Return String.Format(_resourceCulture, Message_AlreadyExists, arg0)
		End Function

		Public Shared Function Message_CantDeleteUserHasServicesFormat(arg0 As Object, arg1 As Object, arg2 As Object) As String
			Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_CantDeleteUserHasServices), Globalization.CultureInfo.CurrentCulture)

			If Object.ReferenceEquals(translatedText, Nothing) Then
				Dim temp As String = Message_CantDeleteUserHasServices
			End If

			Return String.Format(_resourceCulture, Message_CantDeleteUserHasServices, arg0, arg1, arg2)
		End Function

		Public Shared Function Message_IdOrEmailNotFoundFormat(arg0 As Object) As String
			Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_IdOrEmailNotFound), Globalization.CultureInfo.CurrentCulture)

			If Object.ReferenceEquals(translatedText, Nothing) Then
				Dim temp As String = Message_IdOrEmailNotFound
			End If

			Return String.Format(_resourceCulture, Message_IdOrEmailNotFound, arg0)
		End Function

		Public Shared Function Message_NotFoundFormat(arg0 As Object) As String
			Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_NotFound), Globalization.CultureInfo.CurrentCulture)

			If Object.ReferenceEquals(translatedText, Nothing) Then
				Dim temp As String = Message_NotFound
			End If

			Return String.Format(_resourceCulture, Message_NotFound, arg0)
		End Function

		Public Shared Function Message_PasswordLengthFormat(arg0 As Object) As String
			Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordLength), Globalization.CultureInfo.CurrentCulture)

			If Object.ReferenceEquals(translatedText, Nothing) Then
				Dim temp As String = Message_PasswordLength
			End If

			Return String.Format(_resourceCulture, Message_PasswordLength, arg0)
		End Function

		Public Shared Function Message_PasswordNonAlphaNumericCharactersFormat(arg0 As Object) As String
			Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordNonAlphaNumericCharacters), Globalization.CultureInfo.CurrentCulture)

			If Object.ReferenceEquals(translatedText, Nothing) Then
				Dim temp As String = Message_PasswordNonAlphaNumericCharacters
			End If

			Return String.Format(_resourceCulture, Message_PasswordNonAlphaNumericCharacters, arg0)
		End Function

		Public Shared Function Message_PasswordNumericCharactersFormat(arg0 As Object) As String
			Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordNumericCharacters), Globalization.CultureInfo.CurrentCulture)

			If Object.ReferenceEquals(translatedText, Nothing) Then
				Dim temp As String = Message_PasswordNumericCharacters
			End If

			Return String.Format(_resourceCulture, Message_PasswordNumericCharacters, arg0)
		End Function

		Public Shared Function Message_PasswordUpperCaseCharactersFormat(arg0 As Object) As String
			Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_PasswordUpperCaseCharacters), Globalization.CultureInfo.CurrentCulture)

			If Object.ReferenceEquals(translatedText, Nothing) Then
				Dim temp As String = Message_PasswordUpperCaseCharacters
			End If

			Return String.Format(_resourceCulture, Message_PasswordUpperCaseCharacters, arg0)
		End Function

		Public Shared Function Message_UserNameAlreadyExistsFormat(arg0 As Object) As String
			Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_UserNameAlreadyExists), Globalization.CultureInfo.CurrentCulture)

			If Object.ReferenceEquals(translatedText, Nothing) Then
				Dim temp As String = Message_UserNameAlreadyExists
			End If

			Return String.Format(_resourceCulture, Message_UserNameAlreadyExists, arg0)
		End Function

		Public Shared Function Message_UserNameNotValidFormat(arg0 As Object) As String
			Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_UserNameNotValid), Globalization.CultureInfo.CurrentCulture)

			If Object.ReferenceEquals(translatedText, Nothing) Then
				Dim temp As String = Message_UserNameNotValid
			End If

			Return String.Format(_resourceCulture, Message_UserNameNotValid, arg0)
		End Function

		''' <summary>
		'''   A strongly-typed resource names list, for looking up resource keys, etc.
		''' </summary>
		Public Class ResourceNames
			Public Const Message_AlreadyExists As String = "Message_AlreadyExists"

			Public Const Message_CantDeleteSelf As String = "Message_CantDeleteSelf"

			Public Const Message_CantDeleteUserHasServices As String = "Message_CantDeleteUserHasServices"

			Public Const Message_CustomPasswordValidation As String = "Message_CustomPasswordValidation"

			Public Const Message_DeleteConfirm As String = "Message_DeleteConfirm"

			Public Const Message_DeletedUser As String = "Message_DeletedUser"

			Public Const Message_DeleteError As String = "Message_DeleteError"

			Public Const Message_DeleteSubUserConfirm As String = "Message_DeleteSubUserConfirm"

			Public Const Message_EmailNotValid As String = "Message_EmailNotValid"

			Public Const Message_Enabled As String = "Message_Enabled"

			Public Const Message_EnabledAll As String = "Message_EnabledAll"

			Public Const Message_IdOrEmailNotFound As String = "Message_IdOrEmailNotFound"

			Public Const Message_NewPasswordRecoverySent As String = "Message_NewPasswordRecoverySent"

			Public Const Message_NotFound As String = "Message_NotFound"

			Public Const Message_PasswordLength As String = "Message_PasswordLength"

			Public Const Message_PasswordNonAlphaNumericCharacters As String = "Message_PasswordNonAlphaNumericCharacters"

			Public Const Message_PasswordNumericCharacters As String = "Message_PasswordNumericCharacters"

			Public Const Message_PasswordRecoveryCodeExpired As String = "Message_PasswordRecoveryCodeExpired"

			Public Const Message_PasswordRecoveryCodeInvalid As String = "Message_PasswordRecoveryCodeInvalid"

			Public Const Message_PasswordRecoveryCodeSent As String = "Message_PasswordRecoveryCodeSent"

			Public Const Message_PasswordRecoverySent As String = "Message_PasswordRecoverySent"

			Public Const Message_PasswordRequired As String = "Message_PasswordRequired"

			Public Const Message_PasswordUpperCaseCharacters As String = "Message_PasswordUpperCaseCharacters"

			Public Const Message_Saved As String = "Message_Saved"

			Public Const Message_SavedSelf As String = "Message_SavedSelf"

			Public Const Message_SaveError As String = "Message_SaveError"

			Public Const Message_Suspended As String = "Message_Suspended"

			Public Const Message_SuspendedAll As String = "Message_SuspendedAll"

			Public Const Message_TwoStepDisabled As String = "Message_TwoStepDisabled"

			Public Const Message_UserNameAlreadyExists As String = "Message_UserNameAlreadyExists"

			Public Const Message_UserNameNotValid As String = "Message_UserNameNotValid"

			Public Const Message_UserNameRequired As String = "Message_UserNameRequired"
		End Class
	End Class
End Namespace
