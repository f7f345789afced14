Imports System

Namespace Resources.VirtualFileSystem
	
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
	 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
	Public Class VirtualDirectory
		
		Private Shared _resourceManager As Global.System.Resources.ResourceManager
		
		Private Shared _internalSyncObject As Object
		
		Private Shared _fullClassName As String = "SolneZa.SDK.Resources.VirtualFileSystem.VirtualDirectory"
		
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
							Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("SolneZa.SDK.Resources.VirtualFileSystem.VirtualDirectory", GetType(VirtualDirectory).Assembly))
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
		
		Public Shared ReadOnly Property Message_DeleteAccessDenied As String
			Get
				Dim translatedText As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_DeleteAccessDenied", Global.System.Globalization.CultureInfo.CurrentCulture)
				If Object.ReferenceEquals(translatedText, Nothing) Then
					Return ResourceManager.GetString("Message_DeleteAccessDenied", _resourceCulture)
				Else
					Return translatedText
				End If
			End Get
		End Property
		
		Public Shared Function Message_DeleteAccessDeniedFormat(ByVal arg0 As Object) As String
			
			Dim format As String = If(SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Message_DeleteAccessDenied", Global.System.Globalization.CultureInfo.CurrentCulture), Message_DeleteAccessDenied)
			Return String.Format(_resourceCulture, Message_DeleteAccessDenied, arg0)
		End Function
		
		Public Class ResourceNames
			
			Public Const Message_DeleteAccessDenied As String = "Message_DeleteAccessDenied"
			
		End Class
		
	End Class
	
End Namespace
