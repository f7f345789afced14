Imports System.Collections.Generic
Imports System.Web.Script.Serialization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Objects

Namespace UI
	''' <summary>
	''' A multiline TextBox that is registered as a script control. Its client CodeEditor component
	''' receives the engine id, the hidden field id and the syntax-file map. On submit, the client
	''' updates the hidden field, and Load reads it back into ScriptEngineId.
	''' </summary>
	Public Class CodeEditor
		Inherits TextBox
		Implements IScriptControl

#Region "Constructors"

		Public Sub New()
			MyBase.New()
		End Sub

#End Region

#Region "Properties"

		''' <summary>
		''' Shadowing TextMode as Private hides it from callers, because Load always forces
		''' MultiLine.
		''' </summary>
		Private Shadows Property TextMode As TextBoxMode
			Get
				Return MyBase.TextMode
			End Get
			Set(ByVal value As TextBoxMode)
				MyBase.TextMode = value
			End Set
		End Property

		Public Property ScriptEngineId As Integer
			Get
				' An unset engine id defaults to 1.
				If ViewState("ScriptEngineId") Is Nothing Then Return 1
				Return CInt(ViewState("ScriptEngineId"))
			End Get
			Set(ByVal value As Integer)
				ViewState("ScriptEngineId") = value
			End Set
		End Property

#End Region

#Region "Methods"

		Private Sub CodeEditor_Load(sender As Object, e As EventArgs) Handles Me.Load
			'Get Hidden Field Name For ScriptEngine
			Dim HiddenFieldName As String = String.Format("{0}_sen", ClientID)
			'Set Basics
			TextMode = TextBoxMode.MultiLine
			'Register Before Submit
			Page.ClientScript.RegisterOnSubmitStatement(Me.GetType(), String.Format("{0}_Before Submit Script", ClientID), String.Format("if (eval('{0}_cm') != null) {{ eval('{0}_cm').UpdateHiddenField(); }}", ClientID))
			'Register Hidden Field For ScriptEngine
			Page.ClientScript.RegisterHiddenField(HiddenFieldName, String.Empty)
			'Get ScriptEngine
			If Not String.IsNullOrEmpty(Page.Request.Form(HiddenFieldName)) Then
				' The hidden field holds JSON with a ScriptEngineId key, so {"ScriptEngineId":3}
				' sets the id to 3. An empty field keeps the ViewState value. The field is
				' re-registered empty on every request.
				Me.ScriptEngineId = CInt(Utility.DeserializeJsonArray(Page.Request.Form(HiddenFieldName))("ScriptEngineId"))
			End If
			'Set "do not resize" style
			Me.Style("resize") = "none"

			'Add Theme JS And CSS To Page
			Dim StyleFile As HtmlLink
			' Two stylesheet links are added to the head on each Load, which requires the page to
			' have a server-side head.
			StyleFile = New HtmlLink
			StyleFile.Attributes("rel") = "stylesheet"
			StyleFile.Href = Me.ResolveUrl("~/ace/theme-solneza.css")
			Page.Header.Controls.Add(StyleFile)
			StyleFile = New HtmlLink
			StyleFile.Attributes("rel") = "stylesheet"
			StyleFile.Href = Me.ResolveUrl("~/JavaScript/SolneZa/CodeEditor.css")
			Page.Header.Controls.Add(StyleFile)
		End Sub

		Private Sub CodeEditor_PreRender(sender As Object, e As EventArgs) Handles Me.PreRender
			' Registering in PreRender is required before Render calls RegisterScriptDescriptors,
			' and it needs a ScriptManager on the page.
			ScriptManager.GetCurrent(Page).RegisterScriptControl(Of CodeEditor)(Me)
		End Sub

		Protected Overrides Sub Render(writer As HtmlTextWriter)
			' Wraps the textarea in a full-width, left-aligned div.
			writer.Write("<div style=""width: 100%; text-align: left;"">")
			MyBase.Render(writer)
			writer.Write("</div>")
			ScriptManager.GetCurrent(Page).RegisterScriptDescriptors(Me)
		End Sub

		Public Function GetScriptDescriptors() As IEnumerable(Of ScriptDescriptor) Implements IScriptControl.GetScriptDescriptors
			Dim result As New List(Of ScriptDescriptor)
			'Constructor
			Dim Desc As New ScriptControlDescriptor("CodeEditor", ClientID)

			'ScriptEngine Scripts Url
			Desc.AddProperty("ScriptEnginesScriptUrl", Me.ResolveUrl("~/service/scriptengine.asmx/getscriptengines"))
			'ScriptEngine id
			Desc.AddProperty("scriptid", CStr(ScriptEngineId))

			'Hidden field id for the script engine
			Desc.AddProperty("uid", String.Format("{0}_sen", ClientID))

			'Encoding the available script engines
			Dim syntaxFiles As New Dictionary(Of String, Object)
			' Builds a map from the engine id as a string to its SyntaxFile, so engine 2 becomes
			' key "2". A duplicate id overwrites the earlier entry.
			For Each se As ScriptEngine In ScriptEngine.GetScriptEngines()
				syntaxFiles(CStr(se.ScriptEngineId)) = se.SyntaxFile
			Next
			Dim lSerializer As New JavaScriptSerializer()
			' The map is passed as a JSON string, not as an object, so the client has to parse it.
			Desc.AddProperty("SyntaxFiles", lSerializer.Serialize(syntaxFiles))

			result.Add(Desc)

			Return result
		End Function

		Public Function GetScriptReferences() As IEnumerable(Of ScriptReference) Implements IScriptControl.GetScriptReferences
			Dim result As New List(Of ScriptReference)
			' CodeEditor.js is listed first, followed by the ace core, the theme and the language
			' modes.
			result.Add(New ScriptReference(Me.ResolveUrl("~/JavaScript/SolneZa/CodeEditor.js")))
			result.Add(New ScriptReference(Me.ResolveUrl("~/ace/ace.js")))
			result.Add(New ScriptReference(Me.ResolveUrl("~/ace/theme-solneza.js")))
			result.Add(New ScriptReference(Me.ResolveUrl("~/ace/mode-batchfile.js")))
			result.Add(New ScriptReference(Me.ResolveUrl("~/ace/mode-php.js")))
			result.Add(New ScriptReference(Me.ResolveUrl("~/ace/mode-powershell.js")))
			result.Add(New ScriptReference(Me.ResolveUrl("~/ace/mode-sh.js")))
			Return result
		End Function

#End Region

	End Class
End Namespace
