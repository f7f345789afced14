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
	Public Class UserControl
		Private Shared _resourceManager As ResourceManager

		Private Shared _internalSyncObject As Object

		Private Shared _fullClassName As String = "SolneZa.SDK.Resources.Objects.UserControl"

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
							Interlocked.Exchange(_resourceManager, New ResourceManager("SolneZa.SDK.WebSdk", GetType(UserControl).Assembly))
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

		Public Shared Function Message_NotFoundFormat(arg0 As Object, arg1 As Object) As String
			Dim translatedText As String = LanguageManager.GetTranslatedText(Assembly.GetExecutingAssembly().FullName, _fullClassName, NameOf(Message_NotFound), Globalization.CultureInfo.CurrentCulture)

			If Object.ReferenceEquals(translatedText, Nothing) Then
				Dim temp As String = Message_NotFound
			End If

			Return String.Format(_resourceCulture, Message_NotFound, arg0, arg1)
		End Function

		''' <summary>
		'''   A strongly-typed resource names list, for looking up resource keys, etc.
		''' </summary>
		Public Class ResourceNames
			Public Const Message_NotFound As String = "Message_NotFound"
		End Class
	End Class
End Namespace
