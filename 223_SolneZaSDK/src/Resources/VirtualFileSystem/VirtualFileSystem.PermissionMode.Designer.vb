Imports System

Namespace Resources.VirtualFileSystem
	
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
	 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
	Public Class PermissionMode
		
		Private Shared _resourceManager As Global.System.Resources.ResourceManager
		
		Private Shared _internalSyncObject As Object
		
		Private Shared _fullClassName As String = "SolneZa.SDK.Resources.VirtualFileSystem.PermissionMode"
		
		Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
		
		Public Sub New()
			MyBase.New
		End Sub
		
		Public Shared ReadOnly Property InternalSyncObject As Object
			Get
				If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
					Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
				End If
				Return _internalSyncObject
			End Get
		End Property
		
		<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Shared ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
			Get
				If Object.ReferenceEquals(_resourceManager, Nothing) Then
					SyncLock InternalSyncObject
						If Object.ReferenceEquals(_resourceManager, Nothing) Then
							Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.SDK.Resources.VirtualFileSystem.PermissionMode", GetType(PermissionMode).Assembly))
						End If
					End SyncLock
				End If
				Return _resourceManager
			End Get
		End Property
		
		<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Shared Property Culture As Global.System.Globalization.CultureInfo
			Get
				Return _resourceCulture
			End Get
			Set
				_resourceCulture = value
			End Set
		End Property
		
		Public Shared ReadOnly Property Advanced As String
			Get
				Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Advanced", Global.System.Globalization.CultureInfo.CurrentCulture)
				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString("Advanced", _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property
		
		Public Shared ReadOnly Property Basic As String
			Get
				Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Basic", Global.System.Globalization.CultureInfo.CurrentCulture)
				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString("Basic", _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property
		
		Public Shared ReadOnly Property None As String
			Get
				Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "None", Global.System.Globalization.CultureInfo.CurrentCulture)
				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString("None", _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property
		
		Public Class ResourceNames
			
			Public Const Advanced As String = "Advanced"
			
			Public Const Basic As String = "Basic"
			
			Public Const None As String = "None"
			
		End Class
		
	End Class
	
End Namespace
