Imports SolneZa.SDK.Objects
Imports System.DirectoryServices

Namespace Mail
	''' <summary>
	''' The outgoing mail settings of a user.
	''' </summary>
	''' <seealso cref="SolneZa.SDK.Objects.ObjectBase" />
	Public Class MailConfig
		Inherits Objects.ObjectBase

		''' <summary>
		''' The object is using the parent mail defaults (Server defaults).
		''' </summary>
		Private m_usingParentDefaults As Boolean

		''' <summary>
		''' Gets a value indicating if we are using the parent mail defaults (Server Mail Defaults).
		''' </summary>
		Public ReadOnly Property UsingParentDefaults() As Boolean
			Get
				' True only after SetUserDefaults has copied user 1's settings.
				Return m_usingParentDefaults
			End Get
		End Property

		''' <summary>
		''' Initializes a new instance of the <see cref="MailConfig"/> class.
		''' </summary>
		Public Sub New()

			' Default to master service
			Dim ownerId As Integer = 1

			' Check to see if we're in a web enviroment and if we have a logged in user
			If (Utility.IsWebEnvironment AndAlso Session.IsAuthenticated()) Then

				' The impersonated user takes precedence. Outside the web, or without a session,
				' owner 1 is used.
				Dim selectedUser As Boolean = False
				Dim userObject As Objects.User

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
		''' Initializes a new instance of the <see cref="MailConfig"/> class.
		''' </summary>
		''' <param name="userId">The user id of the account.</param>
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
			Me.TableName = "SolneZa_SmtpConfig"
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
			If (Me.Find) Then

				' A stored row for another user is overridden by user 1's settings when UseDefault
				' is set. User 1's own row is used as stored.
				If ((Not Me.UserId = 1) And Me.UseDefault) Then
					' Get the users' defaults from the default user
					SetUserDefaults()
				End If

			Else

				' Without a row, user 1 gets the built-in values and everyone else copies user 1.
				If (Not userId = 1) Then

					' Get the users' defaults from the default user
					SetUserDefaults()

				Else

					' This is the default user, set the configuration
					SetDefaultValues()

				End If


			End If

		End Sub

		''' <summary>
		''' Sets the default fields from the settings.
		''' </summary>
		Private Sub SetDefaultValues()

			Me.UserId = UserId

			' Set the default send method and port
			Me.SendMethod = SendMailMethod.Smtp
			Me.SecureMode = SecureSmtpMode.None
			Me.MailServer = "localhost"
			' Plain SMTP on port 25 with no TLS.
			Me.MailServerPort = 25

			Me.AuthenticateUser = "administrator"
			Me.AuthenticatePassword = String.Empty

			Me.DefaultFromEmail = "administrator"
			Me.DefaultFromName = "SolneZa Administrator"

		End Sub

		''' <summary>
		''' Sets the default fields from the defaults of the parent user.
		''' </summary>
		Private Sub SetUserDefaults()

			' MailConfig(1) never reaches SetUserDefaults, so this does not recurse. User 1 is
			' reloaded on every call.
			Dim parentInfo As New MailConfig(1)
			Me.SendMethod = parentInfo.SendMethod
			Me.SecureMode = parentInfo.SecureMode
			Me.MailServer = parentInfo.MailServer
			Me.MailServerPort = parentInfo.MailServerPort
			Me.AuthenticateUser = parentInfo.AuthenticateUser
			' Decrypted by the parent's getter and re-encrypted by this setter.
			Me.AuthenticatePassword = parentInfo.AuthenticatePassword
			Me.DefaultFromEmail = parentInfo.DefaultFromEmail
			Me.SendFromMaster = parentInfo.SendFromMaster

			' The from-name is the only field that keeps the user's own value. UseDefault is not
			' copied.
			If (String.IsNullOrEmpty(Me.DefaultFromName)) Then Me.DefaultFromName = parentInfo.DefaultFromName

			m_usingParentDefaults = True

		End Sub

		''' <summary>
		''' Gets or sets the user id.
		''' </summary>
		''' <value>The user id.</value>
		Public Property UserId() As Integer
			Get
				Return Me.GetIntegerValue("UserId", 1)
			End Get
			Set(ByVal value As Integer)
				Me.SetValue("UserId", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the send mail method.
		''' </summary>
		''' <value>The send mail method.</value>
		Public Property SendMethod() As SendMailMethod
			Get
				' Stored as an integer and read as Smtp when missing. Enum.Parse also accepts
				' numbers the enum does not define.
				Return System.Enum.Parse(GetType(SendMailMethod), GetIntegerValue("SendMethod", SendMailMethod.Smtp).ToString)
			End Get
			Set(ByVal value As SendMailMethod)
				Dim _realValue As Integer = value
				Me.SetValue("SendMethod", _realValue)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the secure mode.
		''' </summary>
		''' <value>The secure mode.</value>
		Public Property SecureMode() As SecureSmtpMode
			Get
				' A missing value reads as AttemptTLS, while the built-in defaults store None.
				Return System.Enum.Parse(GetType(SecureSmtpMode), GetIntegerValue("SecureMode", SecureSmtpMode.Explicit).ToString)
			End Get
			Set(ByVal value As SecureSmtpMode)
				Dim _realValue As Integer = value
				Me.SetValue("SecureMode", _realValue)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the mail server.
		''' </summary>
		''' <value>The mail server.</value>
		Public Property MailServer() As String
			Get
				Return GetStringValue("MailServer")
			End Get
			Set(ByVal value As String)
				If (String.IsNullOrEmpty(value)) Then
					Throw New ArgumentOutOfRangeException("The mail server must be set.")
				End If
				Me.SetValue("MailServer", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the mail server port.
		''' </summary>
		''' <value>The mail server port.</value>
		Public Property MailServerPort() As Integer
			Get
				Return GetIntegerValue("MailServerPort", 25)
			End Get
			Set(ByVal value As Integer)
				' Valid range is 1 to 65535. 0 is rejected as well.
				If (value <= 0 OrElse value > 65535) Then
					Throw New ArgumentOutOfRangeException("The mail server port must be between 1 and 65535.")
				End If
				Me.SetValue("MailServerPort", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the authenticate user.
		''' </summary>
		''' <value>The authenticate user.</value>
		Public Property AuthenticateUser() As String
			Get
				Return GetStringValue("AuthenticateUser")
			End Get
			Set(ByVal value As String)
				Me.SetValue("AuthenticateUser", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the authenticate password.
		''' </summary>
		''' <value>The authenticate password.</value>
		Public Property AuthenticatePassword() As String
			Get
				Dim _realValue As String = GetStringValue("AuthenticatePassword")
				' An empty stored value is returned without decrypting.
				If (String.IsNullOrEmpty(_realValue)) Then
					Return _realValue
				Else
					Return Security.Encryption.DecryptString128Bit(_realValue)
				End If
			End Get
			Set(ByVal value As String)
				' Always stored encrypted.
				Dim _realValue As String = Security.Encryption.EncryptString128Bit(value)
				Me.SetValue("AuthenticatePassword", _realValue)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the name of the default from.
		''' </summary>
		''' <value>The name of the default from.</value>
		Public Property DefaultFromName() As String
			Get
				Return GetStringValue("DefaultFromName")
			End Get
			Set(ByVal value As String)
				Me.SetValue("DefaultFromName", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets the default from email.
		''' </summary>
		''' <value>The default from email.</value>
		Public Property DefaultFromEmail() As String
			Get
				Return GetStringValue("DefaultFromEmail")
			End Get
			Set(ByVal value As String)
				Me.SetValue("DefaultFromEmail", value)
			End Set
		End Property

		''' <summary>
		''' Gets or sets a value indicating whether this use default.
		''' </summary>
		''' <value><c>true</c> if use default; otherwise, <c>false</c>.</value>
		Public Property UseDefault() As Boolean
			Get
				' Stored as 1 or 0. Any other stored value reads as False.
				Return (GetIntegerValue("UseDefault", 0) = 1)
			End Get
			Set(ByVal value As Boolean)
				Me.SetValue("UseDefault", IIf(value, 1, 0))
			End Set
		End Property

		''' <summary>
		''' Gets or sets a value indicating whether [send from master].
		''' </summary>
		''' <value><c>true</c> if [send from master]; otherwise, <c>false</c>.</value>
		Public Property SendFromMaster() As Boolean
			Get
				Return (GetIntegerValue("SendFromMaster", 0) = 1)
			End Get
			Set(ByVal value As Boolean)
				Me.SetValue("SendFromMaster", IIf(value, 1, 0))
			End Set
		End Property


	End Class
End Namespace
