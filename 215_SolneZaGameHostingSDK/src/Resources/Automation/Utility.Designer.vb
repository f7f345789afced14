Option Strict On
Option Explicit On


Namespace Resources.Automation
	
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
	 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
	Public Class Utility
		
		Private Shared _resourceManager As Global.System.Resources.ResourceManager
		
		Private Shared _internalSyncObject As Object
		
		Private Shared _fullClassName As String = "SolneZa.GameHosting.SDK.Resources.Automation.Utility"
		
		Private Shared _resourceCulture As Global.System.Globalization.CultureInfo = Global.System.Globalization.CultureInfo.InvariantCulture
		
		Public Shared ReadOnly Property InternalSyncObject() As Object
			Get
				If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
					Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
				End If
				Return _internalSyncObject
			End Get
		End Property
		
		<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
			Get
				If Object.ReferenceEquals(_resourceManager, Nothing) Then
					Global.System.Threading.Monitor.Enter(InternalSyncObject)
					Try 
						If Object.ReferenceEquals(_resourceManager, Nothing) Then
							Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager(_fullClassName, GetType(Utility).Assembly))
						End If
					Finally
						Global.System.Threading.Monitor.Exit(InternalSyncObject)
					End Try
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
		
		Public Shared ReadOnly Property DebugMessage_ErrorExecutingScript() As String
			Get
                Dim str As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "DebugMessage_ErrorExecutingScript", Globalization.CultureInfo.CurrentCulture)
                If (str Is Nothing) Then
                    Return ResourceManager.GetString("DebugMessage_ErrorExecutingScript", _resourceCulture)
                Else
                    Return str
                End If
            End Get
		End Property
		
		Public Shared ReadOnly Property DebugMessage_ErrorExecutingScript2() As String
			Get
                Dim str As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "DebugMessage_ErrorExecutingScript2", Globalization.CultureInfo.CurrentCulture)
                If (str Is Nothing) Then
                    Return ResourceManager.GetString("DebugMessage_ErrorExecutingScript2", _resourceCulture)
                Else
                    Return str
                End If
            End Get
		End Property
		
		Public Shared ReadOnly Property Message_ErrorExecutingScript() As String
			Get
                Dim str As String = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_ErrorExecutingScript", Globalization.CultureInfo.CurrentCulture)
                If (str Is Nothing) Then
                    Return ResourceManager.GetString("Message_ErrorExecutingScript", _resourceCulture)
                Else
                    Return str
                End If
            End Get
		End Property
		
		Public Shared Function DebugMessage_ErrorExecutingScriptFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "DebugMessage_ErrorExecutingScript", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim val = DebugMessage_ErrorExecutingScript
            End If
            Return String.Format(_resourceCulture, DebugMessage_ErrorExecutingScript, arg0, arg1, arg2)
		End Function
		
		Public Shared Function DebugMessage_ErrorExecutingScript2Format(ByVal arg0 As Object, ByVal arg1 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "DebugMessage_ErrorExecutingScript2", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim val = DebugMessage_ErrorExecutingScript2
            End If
            Return String.Format(_resourceCulture, DebugMessage_ErrorExecutingScript2, arg0, arg1)
		End Function
		
		Public Shared Function Message_ErrorExecutingScriptFormat(ByVal arg0 As Object) As String
            If (SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly.FullName, _fullClassName, "Message_ErrorExecutingScript", System.Globalization.CultureInfo.CurrentCulture) Is Nothing) Then
                Dim val = Message_ErrorExecutingScript
            End If
            Return String.Format(_resourceCulture, Message_ErrorExecutingScript, arg0)
		End Function
		
		Public Class ResourceNames
			
			Public Const DebugMessage_ErrorExecutingScript As String = "DebugMessage_ErrorExecutingScript"
			
			Public Const DebugMessage_ErrorExecutingScript2 As String = "DebugMessage_ErrorExecutingScript2"
			
			Public Const Message_ErrorExecutingScript As String = "Message_ErrorExecutingScript"
			
		End Class
		
	End Class
	
End Namespace
