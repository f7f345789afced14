Imports System.Globalization
Imports System.Resources

Namespace Language

#Region "LanguageManager"
	<Global.System.CodeDom.Compiler.GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
	 HideModuleName(), _
	 DebuggerNonUserCode()>
	Public Module LanguageManager
		Private _resourceManager As ResourceManager = Nothing

		Friend Function Manager() As ResourceManager
			' Created on the first call and reused after that.
			If _resourceManager Is Nothing Then
				_resourceManager = New ResourceManager("SolneZa.SDK.Language.String", GetType(LanguageManager).Assembly)
			End If

			Return _resourceManager
		End Function

		''' <summary>
		''' Manager does not apply this culture, so lookups must pass it themselves.
		''' </summary>
		Friend Property CultureInfo As CultureInfo

		''' <summary>
		''' Translated text of a resource designer entry ("Class_Key" in this module's resources for the
		''' culture), or Nothing when none is held, so the designer falls back to its own resources.
		''' </summary>
		Public Function GetTranslatedText(assemblyName As String, className As String, key As String, culture As CultureInfo) As String
			Try
				Return Manager().GetString(className & "_" & key, culture)
			Catch ex As MissingManifestResourceException
				Return Nothing
			End Try
		End Function
	End Module
#End Region

End Namespace
