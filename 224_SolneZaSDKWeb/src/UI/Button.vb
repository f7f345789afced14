Imports System.Web.UI

Namespace UI
	''' <summary>
	''' Extends the ASP.NET button and keeps every setting in ViewState so it survives postbacks. On
	''' Load it combines ClientScript, ConfirmMessage, DoPrompt and DisableOnSubmit into
	''' OnClientClick, and Render then appends a script that binds DisableButton to the rendered
	''' element.
	''' </summary>
	Public Class Button
		Inherits System.Web.UI.WebControls.Button

#Region "Properties"

		''' <summary>
		''' An empty value means no confirm step. A non-empty value makes Load wrap the click script
		''' in a confirmMe call.
		''' </summary>
		Public Property ConfirmMessage() As String
			Get
				If Page.Request.Browser.Browser = "Safari" Then Return String.Empty 'Safari Browser doesn't like clientside confirm boxes
				If ViewState("ConfirmMessage") Is Nothing Then Return String.Empty
				Return ViewState("ConfirmMessage").ToString
			End Get
			Set(ByVal value As String)
				If IsNothing(value) Then Throw New ArgumentNullException(String.Empty)
				ViewState("ConfirmMessage") = value
			End Set
		End Property

		<ComponentModel.DefaultValue(GetType(Boolean), "False")>
		Public Property DoPrompt() As Boolean
			Get
				' CBool of an unset entry gives False, so an unset DoPrompt reads as False.
				Return CBool(ViewState("DoPrompt"))
			End Get
			Set(ByVal value As Boolean)
				ViewState("DoPrompt") = value
			End Set
		End Property

		<ComponentModel.DefaultValue(GetType(Boolean), "True")>
		Public Property DisableOnSubmit() As Boolean
			Get
				If Page.Request.Browser.Browser = "Safari" Then Return False 'Safari Browser doesn't like clientside confirm boxes
				' An unset value reads as True, which matches the DefaultValue attribute.
				If ViewState("DisableOnSubmit") Is Nothing Then Return True
				Return DirectCast(ViewState("DisableOnSubmit"), Boolean)
			End Get
			Set(ByVal value As Boolean)
				If IsNothing(value) Then Throw New ArgumentNullException(String.Empty)
				ViewState("DisableOnSubmit") = value
			End Set
		End Property

		<ComponentModel.DefaultValue(GetType(Boolean), "False")>
		Public Property AvailableInDemoMode() As Boolean
			Get
				If ViewState("AvailableInDemoMode") Is Nothing Then Return False
				Return DirectCast(ViewState("AvailableInDemoMode"), Boolean)
			End Get
			Set(ByVal value As Boolean)
				If IsNothing(value) Then Throw New ArgumentNullException(String.Empty)
				ViewState("AvailableInDemoMode") = value
			End Set
		End Property

		<ComponentModel.DefaultValue(GetType(Boolean), "False")>
		Public Property DefaultButton() As Boolean
			Get
				If ViewState("DefaultButton") Is Nothing Then Return False
				Return CBool(ViewState("DefaultButton"))
			End Get
			Set(ByVal value As Boolean)
				ViewState("DefaultButton") = value
			End Set
		End Property

		<ComponentModel.DefaultValue("Button LoadingButton")>
		Public Property LoadingCssClass() As String
			Get
				' The rendered script applies this class when DisableOnSubmit is on.
				If ViewState("LoadingCssClass") Is Nothing Then Return "Button LoadingButton"
				Return ViewState("LoadingCssClass").ToString
			End Get
			Set(ByVal value As String)
				ViewState("LoadingCssClass") = value
			End Set
		End Property

		Public ReadOnly Property PromptValue() As String
			Get
				' Reads the hidden field that Load registers when both DoPrompt and
				' DisableOnSubmit are on. For a ClientID of ctl00_Save the field is
				' ctl00_Save_prompt. A missing field gives an empty string.
				Dim sPromptValue As String = Page.Request.Form(ClientID & "_prompt")
				If sPromptValue Is Nothing Then sPromptValue = String.Empty
				Return sPromptValue
			End Get
		End Property

		Public Property DefaultPromptValue() As String
			Get
				' The first read stores an empty string in ViewState, so from then on the value is
				' tracked.
				If ViewState("DefaultPromptValue") Is Nothing Then ViewState("DefaultPromptValue") = String.Empty
				Return CStr(ViewState("DefaultPromptValue"))
			End Get
			Set(ByVal value As String)
				If value Is Nothing Then value = String.Empty
				ViewState("DefaultPromptValue") = value
			End Set
		End Property

		''' <summary>
		''' Caches the click script in ViewState, so Load builds it only on the first load. Later
		''' loads therefore do not wrap the OnClientClick that Load already composed a second time.
		''' </summary>
		Private Property ClientScript() As String
			Get
				If ViewState("ClientScript") Is Nothing Then Return String.Empty
				Return CStr(ViewState("ClientScript"))
			End Get
			Set(ByVal value As String)
				ViewState("ClientScript") = value
			End Set
		End Property

#End Region

#Region "Methods"

		Private Sub SolneZaButton_Click(sender As Object, e As EventArgs) Handles Me.Click
			' Utility.CheckDemoMode is skipped only for buttons marked AvailableInDemoMode.
			' Otherwise it is called before the activity is logged.
			If AvailableInDemoMode = False Then Utility.CheckDemoMode()
			'Log Button Execution
			LogManager.WriteUserWebActivity(Text)
		End Sub

		Private Sub SolneZaButton_Init(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Me.Init
		End Sub

		Private Sub SolneZaButton_Load(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
			' The form's default button points here only while the button is enabled, visible and
			' flagged. If the flag is off and the form still names this button, the entry is
			' cleared.
			If Enabled And Visible And DefaultButton Then
				Page.Form.DefaultButton = UniqueID
			ElseIf DefaultButton = False AndAlso Page.Form.DefaultButton IsNot Nothing AndAlso Page.Form.DefaultButton.Equals(UniqueID) Then
				Page.Form.DefaultButton = String.Empty
			End If
			If String.IsNullOrEmpty(ClientScript) Then
				If String.IsNullOrEmpty(OnClientClick) Then
					' The shared client handler is used when no OnClientClick was given.
					ClientScript = "return TCAButtonOnClientClick();"
				Else
					ClientScript = OnClientClick
					' A semicolon is appended so the later concatenation stays valid script: foo()
					' becomes foo(); and then foo();return true;.
					If ClientScript.EndsWith(";") = False Then ClientScript &= ";"
				End If
			End If

			' The client functions the button calls (TCAButtonOnClientClick, DisableButton, confirmMe).
			ScriptManager.RegisterClientScriptInclude(Me, GetType(Button), "SolneZaButton", ResolveClientUrl("~/JavaScript/SolneZa/Button.js"))

			If DisableOnSubmit = True Then
				If String.IsNullOrEmpty(ValidationGroup) = False Then
					Attributes("validationgroup") = ValidationGroup
				End If

				' UseSubmitBehavior False makes the button post back through __doPostBack, so
				' __EVENTTARGET carries UniqueID, which the check at the end of Load relies on.
				If ConfirmMessage.Equals(String.Empty) = True Then
					OnClientClick = ClientScript & "return true;"
					UseSubmitBehavior = False
				Else
					' Backslashes are escaped first, then quotes, CR and LF, so the message fits
					' inside a single-quoted JS string. If backslashes came later, the added
					' escapes would be doubled. For example, It's becomes It\'s.
					OnClientClick = "return confirmMe(this, '" & ConfirmMessage.Replace("\", "\\").Replace("'", "\'").Replace(vbCr, "\r").Replace(vbLf, "\n") & "', " & CStr(DoPrompt).ToLower & ", function(){" & ClientScript & "});"
					UseSubmitBehavior = False
				End If

				' Registers the ClientID_prompt hidden field, seeded with DefaultPromptValue,
				' which PromptValue reads back after the postback.
				If DoPrompt = True Then ' Fix for multiple prompts
					ScriptManager.RegisterHiddenField(Page, ClientID & "_prompt", DefaultPromptValue)
				End If
			ElseIf ConfirmMessage.Equals(String.Empty) = False Then
				' Without DisableOnSubmit, confirmMe always receives true as its third argument,
				' whatever DoPrompt holds, and no prompt hidden field is registered.
				OnClientClick = "return confirmMe(this, '" & ConfirmMessage.Replace("\", "\\").Replace("'", "\'").Replace(vbCr, "\r").Replace(vbLf, "\n") & "', true, function(){" & ClientScript & "});"
				UseSubmitBehavior = False
			End If
			' When this button caused the postback, it is set back to enabled on the server.
			If Page.IsPostBack AndAlso Page.Request("__EVENTTARGET") = UniqueID AndAlso DisableOnSubmit Then
				Enabled = True
			End If
		End Sub

		Protected Overrides Sub Render(ByVal writer As System.Web.UI.HtmlTextWriter)
			' The script is written after the base markup so that getElementById finds the
			' element. It replaces onclick with DisableButton and applies LoadingCssClass as soon
			' as the page renders.
			MyBase.Render(writer)
			If Not DesignMode Then
				If DisableOnSubmit Then
					writer.Write("<script language=""JavaScript"" type=""text/javascript"">document.getElementById('" & ClientID & "').onclick=DisableButton;document.getElementById('" & ClientID & "').className='" & LoadingCssClass & "';</script>")
				End If
			End If
		End Sub

		Private Sub SolneZaButton_PreRender(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Me.PreRender
			If DefaultButton Then
				' Only flagged buttons set the global ButtonID to their ClientID.
				Utility.RegisterClientScriptBlock("ButtonID", "ButtonID = '" & ClientID & "';")
			End If
		End Sub

		Public Overloads Overrides Sub Focus()
			' During an AJAX postback, focus is sent as a client script that calls focus() on the
			' element. Otherwise the standard server-side Focus runs.
			If Utility.IsAjaxPostBack Then
				Utility.AddClientScript("document.getElementById('" & ClientID & "').focus();", True, True, True, True)
			Else
				MyBase.Focus()
			End If
		End Sub

#End Region

	End Class
End Namespace
