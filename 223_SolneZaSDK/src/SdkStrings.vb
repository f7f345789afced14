' Lazily creates one shared ResourceManager over this assembly and reads a string through it,
' using the culture held in a shared field, so later reads reuse the same manager and culture.
Imports System.Globalization
Imports System.Resources

''' <summary>
''' Provides access to a set of embedded string resources.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
 DebuggerNonUserCode()>
Friend NotInheritable Class SdkStrings
	Private Shared _resourceManager As ResourceManager
	Private Shared _culture As CultureInfo

	Friend Sub New()
	End Sub

	Friend Shared Function Manager() As ResourceManager
		If _resourceManager Is Nothing Then
			_resourceManager = New ResourceManager("", GetType(SdkStrings).Assembly)
		End If

		Return _resourceManager
	End Function

	Friend Shared Property Culture As CultureInfo
		Get
			Return _culture
		End Get
		Set(value As CultureInfo)
			_culture = value
		End Set
	End Property

	Friend Shared ReadOnly Property DefaultText() As String
		Get
			' A Nothing culture makes the ResourceManager fall back to the current UI culture.
			Return Manager().GetString("", _culture)
		End Get
	End Property
End Class
