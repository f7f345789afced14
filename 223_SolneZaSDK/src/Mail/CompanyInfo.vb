Imports System.Web

Namespace Mail
	''' <summary>
	''' The company information of a user, used in mail signatures.
	''' </summary>
	''' <seealso cref="SolneZa.SDK.Objects.ObjectBase" />
	Public Class CompanyInfo
		Inherits Objects.ObjectBase

		''' <summary>
		''' Initializes a new instance of the <see cref="CompanyInfo"/> class.
		''' </summary>
		Public Sub New()

			' Default to admin user
			Dim ownerId As Integer = 1

			' Check to see if we're in a web enviroment and if we have a logged in user
			If (Utility.IsWebEnvironment() AndAlso Session.IsAuthenticated()) Then

				' The impersonated user takes precedence over the logged-in user. Outside the web,
				' or without a session, owner 1 is used.
				Dim userObject As Objects.User
				Dim selectedUser As Boolean = False

				' Check to see if the user is impersinating another
				If (SDK.Objects.User.GetSelectedUser IsNot Nothing) Then
					selectedUser = True
					userObject = Objects.User.GetSelectedUser
				Else
					userObject = Session.GetCurrentUser
				End If

				' Users owned by 1 read record 1. An impersonated user's OwnerId is used directly,
				' while the logged-in user's owner is looked up.
				Select Case userObject.OwnerId

					Case 1

						' Client user, use admin
						ownerId = 1

					Case Else

						If selectedUser Then
							ownerId = userObject.OwnerId
						Else
							' Get the owner of the user
							ownerId = Security.SecurityManager.GetUserObjectOwner(userObject.UserId)
						End If


				End Select

			End If

			InitializeObject(ownerId)

		End Sub

		''' <summary>
		''' Initializes a new instance of the <see cref="CompanyInfo"/> class.
		''' </summary>
		''' <param name="userId">The user id of the company</param>
		Public Sub New(ByVal userId As Integer)

			InitializeObject(userId)

		End Sub

		''' <summary>
		''' Initializes the object properties
		''' </summary>
		''' <param name="userId">Owner of the record</param>
		''' <remarks></remarks>
		Private Sub InitializeObject(ByVal userId As Integer)

			' Setup the object
			Me.TableName = "SolneZa_CompanyInfo"
			' Splits into the single key column {"UserId"}.
			Me.KeyColumns = "UserId".Split()
			Me.UseApplicationDataField = False

			Me.RowStatus = Objects.RowStatus.New

			Select Case userId
				' Id 2 is read as 1, so both share one record.
				Case 2
					userId = 1
			End Select

			Me.SetValue("UserId", userId)

			' Check to see if any info was found
			If (Not Me.Find) Then
				SetDefaultValues()
			End If

		End Sub

		''' <summary>
		''' Sets the default fields from the settings.
		''' </summary>
		Private Sub SetDefaultValues()

			Me.CompanyName = "SolneZa Administrator"
			Me.CompanyEmail = "admin@company.example"
			Me.CompanyLogo = String.Empty
			Me.CompanyUrl = "http://www.company.example"

			Dim server As Objects.Server = Objects.Server.GetServerFromCache(MonitorConfiguration.MasterServerId)
			Me.ControlPanelUrl = String.Format("http://{0}:{1}", IIf(String.IsNullOrEmpty(server.FirewallIp), server.PrimaryIp, server.FirewallIp), 8880)

			Me.CompanyLogo = String.Empty

			' Must come after the name, URL and email are set, since both signatures read them.
			Me.SignatureText = CreateSignatureText()
			Me.SignatureHtml = CreateSignatureHtml()

		End Sub

		''' <summary>
		''' Gets or sets the user id.
		''' </summary>
		''' <value>The user id.</value>
		Public Property UserId() As Integer
			Get
				' Reads as 1 when no value is stored.
				Return Me.GetIntegerValue("UserId", 1)
			End Get
			Set(ByVal value As Integer)
				Me.SetValue("UserId", value)
			End Set
		End Property


		''' <summary>
		''' Gets or sets the name of the company.
		''' </summary>
		''' <value>The name of the company.</value>
		Public Property CompanyName() As String
			Get
				' Stored in the pkgGroupName column.
				Return GetStringValue("pkgGroupName")
			End Get
			Set(ByVal value As String)
				' Every string setter here stores Nothing as an empty string.
				If (value Is Nothing) Then value = String.Empty
				Me.SetValue("pkgGroupName", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the company email.
		''' </summary>
		''' <value>The company email.</value>
		Public Property CompanyEmail() As String
			Get
				Return GetStringValue("CompanyEmail")
			End Get
			Set(ByVal value As String)
				If (value Is Nothing) Then value = String.Empty
				Me.SetValue("CompanyEmail", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the company logo.
		''' </summary>
		''' <value>The company logo.</value>
		Public Property CompanyLogo() As String
			Get
				Return GetStringValue("CompanyLogo")
			End Get
			Set(ByVal value As String)
				If (value Is Nothing) Then value = String.Empty
				Me.SetValue("CompanyLogo", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the company URL.
		''' </summary>
		''' <value>The company URL.</value>
		Public Property CompanyUrl() As String
			Get
				Return GetStringValue("CompanyUrl")
			End Get
			Set(ByVal value As String)
				If (value Is Nothing) Then value = String.Empty
				Me.SetValue("CompanyUrl", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the control panel URL.
		''' </summary>
		''' <value>The control panel URL.</value>
		Public Property ControlPanelUrl() As String
			Get
				Return GetStringValue("ControlPanelUrl")
			End Get
			Set(ByVal value As String)
				If (value Is Nothing) Then value = String.Empty
				Me.SetValue("ControlPanelUrl", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the signature HTML version.
		''' </summary>
		''' <value>The signature HTML.</value>
		Public Property SignatureHtml() As String
			Get
				Return GetStringValue("SignatureHtml")
			End Get
			Set(ByVal value As String)
				If (value Is Nothing) Then value = String.Empty
				Me.SetValue("SignatureHtml", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the signature text version.
		''' </summary>
		''' <value>The signature text.</value>
		Public Property SignatureText() As String
			Get
				Return GetStringValue("SignatureText")
			End Get
			Set(ByVal value As String)
				If (value Is Nothing) Then value = String.Empty
				Me.SetValue("SignatureText", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the header HTML version.
		''' </summary>
		''' <value>The header HTML.</value>
		Public Property HeaderHtml() As String
			Get
				Return GetStringValue("HeaderHtml")
			End Get
			Set(ByVal value As String)
				If (value Is Nothing) Then value = String.Empty
				Me.SetValue("HeaderHtml", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the header text version.
		''' </summary>
		''' <value>The header text.</value>
		Public Property HeaderText() As String
			Get
				Return GetStringValue("HeaderText")
			End Get
			Set(ByVal value As String)
				If (value Is Nothing) Then value = String.Empty
				Me.SetValue("HeaderText", value)
			End Set
		End Property

		''' <summary>
		''' Gets the company logo.
		''' </summary>
		''' <value>The company logo.</value>
		Public ReadOnly Property CompanyLogoHtml() As String
			Get

				' Make sure the logo is set
				If (String.IsNullOrEmpty(CompanyLogo)) Then
					Return String.Empty
				End If

				' Attribute-encoded so a quote in the value stays inside the src attribute.
				Return String.Format("<img src=""{0}"" border=""0"">", HttpUtility.HtmlAttributeEncode(CompanyLogo))

			End Get
		End Property

		''' <summary>
		''' Gets the company URL.
		''' </summary>
		''' <value>The company URL.</value>
		Public ReadOnly Property CompanyUrlHtml() As String
			Get

				' Make sure the url is set
				If (String.IsNullOrEmpty(CompanyUrl)) Then
					Return String.Empty
				End If

				' The href is attribute-encoded and the link text is HTML-encoded. "_new" is a
				' window name, not a keyword, so every link reuses one window.
				Return String.Format("<a href=""{0}"" target=""_new"">{1}</a>", HttpUtility.HtmlAttributeEncode(CompanyUrl), HttpUtility.HtmlEncode(CompanyUrl))

			End Get
		End Property

		''' <summary>
		''' Gets the control panel URL.
		''' </summary>
		''' <value>The control panel URL.</value>
		Public ReadOnly Property ControlPanelUrlHtml() As String
			Get

				' Make sure the url is set
				If (String.IsNullOrEmpty(ControlPanelUrl)) Then
					Return String.Empty
				End If

				Return String.Format("<a href=""{0}"" target=""_new"">{1}</a>", HttpUtility.HtmlAttributeEncode(ControlPanelUrl), HttpUtility.HtmlEncode(ControlPanelUrl))

			End Get
		End Property


		''' <summary>
		''' Creates an HTML signature.
		''' </summary>
		''' <returns>The formatted signature.</returns>
		Private Function CreateSignatureHtml() As String

			' Placeholders: {0} name, {1} URL, {2} email in mailto, {3} email shown as text.
			Return String.Format("<a href=""{1}"" target=""_blank"" class=""regular"">{0}</a> <a href=""mailto:{2}"" target=""_blank"" class=""regular"">{3}</a>", HttpUtility.HtmlEncode(CompanyName), HttpUtility.HtmlAttributeEncode(CompanyUrl), HttpUtility.HtmlAttributeEncode(CompanyEmail), HttpUtility.HtmlEncode(CompanyEmail))

		End Function

		''' <summary>
		''' Creates a text signature.
		''' </summary>
		''' <returns>The formatted signature.</returns>
		Private Function CreateSignatureText() As String

			' Three lines: name, URL, email. An empty value leaves an empty line.
			Return CompanyName & Environment.NewLine & CompanyUrl & Environment.NewLine & CompanyEmail

		End Function


	End Class
End Namespace
