Imports System.IO
Imports MailKit.Net.Smtp
Imports MailKit

Namespace Mail

	''' <summary>
	''' Instances can be shipped as XML to the master server from Send, so every field here travels
	''' with the message, including the recipient and user-id lists.
	''' </summary>
	<Serializable()> _
	Public Class MailMessage

		Private _subject As String = String.Empty
		Private _htmlBody As String = String.Empty
		Private _textBody As String = String.Empty
		''' <summary>
		''' Shared by every instance, so internal user messages from all concurrent sends are
		''' created and saved one at a time.
		''' </summary>
		Private Shared ReadOnly sendLock As New Object()

		''' <summary>
		''' The user-id lists never hold duplicates because the Internal*UserId helpers check
		''' Contains first. The address lists below accept repeats.
		''' </summary>
		Private _toUserIdsList As New List(Of Integer)
		Private _bccUserIdsList As New List(Of Integer)
		Private _ccUserIdsList As New List(Of Integer)

		Private _toList As New List(Of String)
		Private _ccList As New List(Of String)
		Private _bccList As New List(Of String)

		Private _fromName As String = String.Empty
		Private _fromEmail As String = String.Empty
		''' <summary>
		''' Suppresses only the SMTP step in Send. Internal user messages are still saved.
		''' </summary>
		Private _dontSendEmail As Boolean
		''' <summary>
		''' Honoured only for user ids in the To list. Users reached only through Cc or Bcc always
		''' get ForceRead False.
		''' </summary>
		Private _forceViewNotification As Boolean

		Public Property Subject() As String
			Get
				Return _subject
			End Get
			Set(ByVal Value As String)
				_subject = Value
			End Set
		End Property

		Public Property HtmlBody() As String
			Get
				Return _htmlBody
			End Get
			Set(ByVal Value As String)
				_htmlBody = Value
			End Set
		End Property

		Public Property TextBody() As String
			Get
				Return _textBody
			End Get
			Set(ByVal Value As String)
				_textBody = Value
			End Set
		End Property

		Public Property FromName() As String
			Get
				Return _fromName
			End Get
			Set(ByVal Value As String)
				_fromName = Value
			End Set
		End Property

		Public Property FromEmail() As String
			Get
				Return _fromEmail
			End Get
			Set(ByVal Value As String)
				_fromEmail = Value
			End Set
		End Property

		Public ReadOnly Property ToList() As List(Of String)
			Get
				Return _toList
			End Get
		End Property

		Public ReadOnly Property CcList() As List(Of String)
			Get
				Return _ccList
			End Get
		End Property

		Public ReadOnly Property BccList() As List(Of String)
			Get
				Return _bccList
			End Get
		End Property

		Public ReadOnly Property ToUserIdsList() As List(Of Integer)
			Get
				Return _toUserIdsList
			End Get
		End Property

		Public ReadOnly Property CcUserIdsList() As List(Of Integer)
			Get
				Return _ccUserIdsList
			End Get
		End Property

		Public ReadOnly Property BccUserIdsList() As List(Of Integer)
			Get
				Return _bccUserIdsList
			End Get
		End Property

		Public Property DontSendEmail() As Boolean
			Get
				Return _dontSendEmail
			End Get
			Set(ByVal Value As Boolean)
				_dontSendEmail = Value
			End Set
		End Property

		Public Property ForceViewNotification() As Boolean
			Get
				Return _forceViewNotification
			End Get
			Set(ByVal Value As Boolean)
				_forceViewNotification = Value
			End Set
		End Property

		''' <summary>
		''' Adds a user to the mail
		''' </summary>
		''' <param name="email">Email Address to send to</param>
		Public Sub AddTo(ByVal email As String)
			_toList.Add(email)
		End Sub

		Private Sub InternalAddToUserId(ByVal newUserId As Integer)
			' Adding the same user twice keeps one id, although that user's addresses are still
			' appended again by the caller.
			If Not _toUserIdsList.Contains(newUserId) Then _toUserIdsList.Add(newUserId)
		End Sub

		''' <summary>
		''' Adds a user to the mail
		''' </summary>
		''' <param name="user">SolneZa.SDK.Objects.User to email to</param>
		Public Sub AddTo(ByVal user As SDK.Objects.User)
			' Wraps the single user in a one-element ObjectList so the id and address rules live
			' only in the list overload.
			AddTo(New SDK.Objects.ObjectList({user}))
		End Sub

		''' <summary>
		''' Adds users to the mail
		''' </summary>
		''' <param name="users">SolneZa.SDK.Objects.ObjectList of users to email to</param>
		Public Sub AddTo(ByVal users As SDK.Objects.ObjectList)
			' A Nothing list is ignored. Each element is cast to User, so a list holding any other
			' type throws InvalidCastException partway through, leaving the earlier users added.
			If users Is Nothing = False Then
				For i As Integer = 0 To users.Count - 1
					With CType(users(i), SDK.Objects.User)
						InternalAddToUserId(.UserId)
						' Email1 is added only when non-empty.
						If String.IsNullOrEmpty(.Email1) = False Then _toList.Add(.Email1)
						' Email2 is added only when non-empty and different from Email1. For
						' example, when both hold the same address, the user contributes one
						' entry, not two.
						If String.IsNullOrEmpty(.Email2) = False And .Email1 <> .Email2 Then _toList.Add(.Email2)
					End With
				Next
			End If
		End Sub

		Private Sub InternalAddCcUserId(ByVal newUserId As Integer)
			If Not _ccUserIdsList.Contains(newUserId) Then _ccUserIdsList.Add(newUserId)
		End Sub

		''' <summary>
		''' Adds a user to the mail
		''' </summary>
		''' <param name="email">Email to send cc to</param>
		Public Sub AddCc(ByVal email As String)
			_ccList.Add(email)
		End Sub

		''' <summary>
		''' Adds a user to the mail
		''' </summary>
		''' <param name="user">SolneZa.SDK.Objects.User to cc to</param>
		Public Sub AddCc(ByVal user As SDK.Objects.User)
			' Same one-element wrapping as AddTo, feeding the Cc id and address lists.
			AddCc(New SDK.Objects.ObjectList({user}))
		End Sub

		''' <summary>
		''' Adds users to the mail
		''' </summary>
		''' <param name="users">SolneZa.SDK.Objects.ObjectList of users to cc to</param>
		Public Sub AddCc(ByVal users As SDK.Objects.ObjectList)
			' Mirrors AddTo: ids are de-duplicated, while Email1 and a distinct Email2 are
			' appended to the Cc address list.
			If users Is Nothing = False Then
				For i As Integer = 0 To users.Count - 1
					With CType(users(i), SDK.Objects.User)
						InternalAddCcUserId(.UserId)
						If String.IsNullOrEmpty(.Email1) = False Then _ccList.Add(.Email1)
						If String.IsNullOrEmpty(.Email2) = False And .Email1 <> .Email2 Then _ccList.Add(.Email2)
					End With
				Next
			End If
		End Sub

		Private Sub InternalAddBccUserId(ByVal newUserId As Integer)
			If Not _bccUserIdsList.Contains(newUserId) Then _bccUserIdsList.Add(newUserId)
		End Sub

		''' <summary>
		''' Adds a user to the mail
		''' </summary>
		''' <param name="email">Email to send Bcc to</param>
		Public Sub AddBcc(ByVal email As String)
			_bccList.Add(email)
		End Sub

		''' <summary>
		''' Adds a user to the mail
		''' </summary>
		''' <param name="user">SolneZa.SDK.Objects.User to Bcc to</param>
		Public Sub AddBcc(ByVal user As SDK.Objects.User)
			' Same one-element wrapping as AddTo, feeding the Bcc id and address lists.
			AddBcc(New SDK.Objects.ObjectList({user}))
		End Sub

		''' <summary>
		''' Adds users to the mail
		''' </summary>
		''' <param name="users">SolneZa.SDK.Objects.ObjectList of users to Bcc to</param>
		Public Sub AddBcc(ByVal users As SDK.Objects.ObjectList)
			' Mirrors AddTo: ids are de-duplicated, while Email1 and a distinct Email2 are
			' appended to the Bcc address list.
			If users Is Nothing = False Then
				For i As Integer = 0 To users.Count - 1
					With CType(users(i), SDK.Objects.User)
						InternalAddBccUserId(.UserId)
						If String.IsNullOrEmpty(.Email1) = False Then _bccList.Add(.Email1)
						If String.IsNullOrEmpty(.Email2) = False And .Email1 <> .Email2 Then _bccList.Add(.Email2)
					End With
				Next
			End If
		End Sub

		''' <summary>
		''' Sends the Mail, does not throw an exception
		''' </summary>
		Public Sub TrySend()
			' Any exception from Send is caught and discarded, including address parse, connection
			' and authentication failures, so the caller gets no signal of failure.
			Try
				Send()
			Catch
			End Try
		End Sub

		Public Sub Send()
			' Uses a freshly constructed MailConfig for every call.
			Dim cfg As New MailConfig()
			Send(cfg)
		End Sub

		Public Sub Send(ByVal config As MailConfig)
			' On a non-master server, the whole object is serialized to XML and handed to the
			' master server's utility service together with config.UserId. Nothing is saved or
			' sent locally.
			If config.SendFromMaster = True AndAlso MonitorConfiguration.ThisServerId <> MonitorConfiguration.MasterServerId Then
				SDK.Objects.Server.GetServerFromCache(MonitorConfiguration.MasterServerId).ServerUtilitiesService.SendMail(Misc.ObjectXml.ObjectToXml(Me), config.UserId)
				Return
			End If

			' With both bodies empty, Send does nothing at all, not even the internal user
			' messages.
			If (String.IsNullOrEmpty(_htmlBody) And String.IsNullOrEmpty(_textBody)) Then
				Return
			End If

			' Defaults fill only empty sender fields and are written back to the properties, so
			' they remain on the object after Send.
			If String.IsNullOrEmpty(FromName) Then
				FromName = config.DefaultFromName
			End If

			If String.IsNullOrEmpty(FromEmail) Then
				FromEmail = config.DefaultFromEmail
			End If

			'Send Internal

			Dim allUsers As New List(Of Integer)

			' Merges To, Cc and Bcc ids without repeats, so each user gets exactly one internal
			' message. For example, To {1,2} and Cc {2,3} give 1, 2, 3.
			For Each userId As Integer In _toUserIdsList
				If allUsers.Contains(userId) = False Then allUsers.Add(userId)
			Next

			For Each userId As Integer In _ccUserIdsList
				If allUsers.Contains(userId) = False Then allUsers.Add(userId)
			Next

			For Each userId As Integer In _bccUserIdsList
				If allUsers.Contains(userId) = False Then allUsers.Add(userId)
			Next

			For Each userId As Integer In allUsers
				SyncLock sendLock
					' A failure for one user is logged and the loop moves on, so the remaining
					' users still get their messages.
					Try
						Dim message As New SDK.Objects.UserMessage()
						With message
							.UserId = userId
							.Subject = _subject
							' Internal messages always carry the HTML body. A text-only mail
							' produces messages with an empty body.
							.Message = _htmlBody
							.SentDate = Now.ToUniversalTime
							.Read = False
							If ToUserIdsList.Contains(userId) AndAlso Me.ForceViewNotification = True Then
								.ForceRead = True
							Else
								.ForceRead = False
							End If

							.GenerateKey()
							.Save()
						End With
					Catch ex As Exception
						LogManager.WriteError(ex)
					End Try
				End SyncLock
			Next

			' Internal messages have already been saved by this point, so skipping email here does
			' not undo them.
			If Me.ToList.Count = 0 And Me.CcList.Count = 0 And Me.BccList.Count = 0 Then
				Return
			End If

			If Me.DontSendEmail Then
				Return
			End If

			'Send Email

			Select Case config.SendMethod
				Case SendMailMethod.Smtp

					Dim msg As MimeKit.MimeMessage = New MimeKit.MimeMessage()

					' Only From carries the display name. Sender and Reply-To use the bare
					' address, and MailboxAddress.Parse throws on a malformed address.
					msg.From.Add(New MimeKit.MailboxAddress(Me.FromName, Me.FromEmail))
					msg.Sender = MimeKit.MailboxAddress.Parse(Me.FromEmail)
					msg.ReplyTo.Add(MimeKit.MailboxAddress.Parse(Me.FromEmail))
					msg.Headers.Add("X-Priority-Sender", Me.FromEmail)

					' Any unparsable recipient throws here, which aborts the email after the
					' internal messages were already saved.
					For Each addr In Me._toList.ToArray()
						msg.To.Add(MimeKit.MailboxAddress.Parse(addr))
					Next
					For Each addr In Me._ccList.ToArray()
						msg.Cc.Add(MimeKit.MailboxAddress.Parse(addr))
					Next
					For Each addr In Me._bccList.ToArray()
						msg.Bcc.Add(MimeKit.MailboxAddress.Parse(addr))
					Next

					msg.Subject = Me._subject

					' When both bodies are set, BodyBuilder produces a multipart/alternative body.
					' With only one, it produces a single part.
					Dim bodyBuild = New MimeKit.BodyBuilder()

					If String.IsNullOrEmpty(Me._textBody) = False Then
						bodyBuild.TextBody = Me._textBody
					End If

					If String.IsNullOrEmpty(Me._htmlBody) = False Then
						bodyBuild.HtmlBody = Me._htmlBody
					End If

					msg.Body = bodyBuild.ToMessageBody

					' The indexer replaces any existing X-Priority header rather than adding a
					' second one.
					msg.Headers("X-Priority") = "High"

					Remote.WebServices.WebServiceManager.ConfigureCertificatePolicy()

					Dim newClient As SmtpClient

					If Utility.IsDebugEnabled() Then
						' When debug is enabled, the SMTP conversation is logged to mail.dat in
						' the log folder. The append argument is False, so each send overwrites
						' the previous log.
						newClient = New SmtpClient(New MailKit.ProtocolLogger(IO.Path.Combine(Utility.GetLogPath, "mail.dat"), False))
					Else
						newClient = New SmtpClient
					End If

					' Using disposes the client even when Connect, Authenticate or Send throws.
					' The exception still propagates to the caller.
					Using mailClient As SmtpClient = newClient

						mailClient.SslProtocols = System.Security.Authentication.SslProtocols.Tls11 Or System.Security.Authentication.SslProtocols.Tls12 Or System.Security.Authentication.SslProtocols.Default
						' A server certificate is accepted only when no SSL policy errors are
						' reported.
						mailClient.ServerCertificateValidationCallback = Function(sender As Object, certificate As System.Security.Cryptography.X509Certificates.X509Certificate, chain As System.Security.Cryptography.X509Certificates.X509Chain, sslErrors As System.Net.Security.SslPolicyErrors) sslErrors = System.Net.Security.SslPolicyErrors.None
						mailClient.CheckCertificateRevocation = False

						' The port overrides SecureMode, and the change is written into the
						' caller's config object. For example, port 587 forces None, while ports
						' other than 465, 587 and 25 keep the configured mode.
						If config.MailServerPort = 465 Then
							config.SecureMode = SecureSmtpMode.Explicit
						ElseIf config.MailServerPort = 587 Or config.MailServerPort = 25 Then
							config.SecureMode = SecureSmtpMode.None
						End If

						' The secure mode is converted with CBool for MailKit's useSsl argument,
						' so any non-zero enum value counts as True.
						mailClient.Connect(config.MailServer, config.MailServerPort, CBool(config.SecureMode))

						' Authentication is always attempted, so the config must supply
						' credentials the server accepts.
						mailClient.Authenticate(config.AuthenticateUser, config.AuthenticatePassword)

						' Send the message via SMTP
						mailClient.Send(msg)

						mailClient.Disconnect(True)

						' Only the first To recipient is logged. A mail addressed purely by Cc or
						' Bcc writes no log line.
						If msg.To.Count > 0 Then LogManager.Write(String.Format("Mail sent to {0}{1}{2}", msg.To(0).ToString, " of type ", msg.Subject), SolneZa.Interfaces.Logging.LogType.Information)

					End Using

				Case SendMailMethod.Http
					'We don't currently support sending via REST API
					Throw New NotImplementedException(SendMailMethod.Http.ToString)
			End Select
		End Sub

		Public Sub LoadMailTemplateConfig(ByVal template As MailTemplate)
			' The previous global security-check flag is saved so the Finally block can restore it
			' even if a role lookup throws.
			Dim policy As Boolean = Objects.ObjectBase.GlobalSkipSecurityCheck
			Try
				Objects.ObjectBase.GlobalSkipSecurityCheck = True

				' The template's sender overwrites the current values even when empty. Empty
				' values are later filled from the config defaults in Send.
				FromEmail = template.FromEmail
				FromName = template.FromName

				' Template addresses are appended as they are, with no check against addresses
				' already present.
				For Each email As String In template.ToEmails
					AddTo(email)
				Next
				For Each email As String In template.CcEmails
					AddCc(email)
				Next
				For Each email As String In template.BccEmails
					AddBcc(email)
				Next

				' Role members go through the User overloads, so their ids are de-duplicated and
				' both their addresses are added.
				For Each roleId As Integer In template.ToRoles
					For Each roleUser As SolneZa.SDK.Objects.User In SolneZa.SDK.Objects.User.GetUsersByRole(roleId)
						AddTo(roleUser)
					Next
				Next
				For Each roleId As Integer In template.CcRoles
					For Each roleUser As SolneZa.SDK.Objects.User In SolneZa.SDK.Objects.User.GetUsersByRole(roleId)
						AddCc(roleUser)
					Next
				Next
				For Each roleId As Integer In template.BccRoles
					For Each roleUser As SolneZa.SDK.Objects.User In SolneZa.SDK.Objects.User.GetUsersByRole(roleId)
						AddBcc(roleUser)
					Next
				Next

				' Subject, HtmlBody and TextBody of the template are not copied by this method.
				ForceViewNotification = template.ForceViewNotification
			Finally
				Objects.ObjectBase.GlobalSkipSecurityCheck = policy
			End Try

		End Sub

	End Class

	''' <summary>
	''' As a structure, copies of a template share the same list objects once those lists exist. A
	''' list created lazily on a copy stays with that copy.
	''' </summary>
	<Serializable()> Public Structure MailTemplate

		Public FromName, FromEmail As String
		Public Subject, HtmlBody, TextBody As String
		Public ForceViewNotification As Boolean

		Private _toRoles As List(Of Integer)
		Private _toEmails As List(Of String)
		Private _ccRoles As List(Of Integer)
		Private _ccEmails As List(Of String)
		Private _bccRoles As List(Of Integer)
		Private _bccEmails As List(Of String)

		''' <summary>
		''' The lists are left Nothing here. The property getters create them on first access.
		''' </summary>
		Public Sub New(subject As String, htmlBody As String, textBody As String)
			Me.Subject = subject
			Me.HtmlBody = htmlBody
			Me.TextBody = textBody
		End Sub

		''' <summary>
		''' Resets all strings to empty and all six lists to new empty lists. ForceViewNotification
		''' keeps its value.
		''' </summary>
		Public Sub Initialize()
			Me.FromName = String.Empty
			Me.FromEmail = String.Empty
			Me.Subject = String.Empty
			Me.HtmlBody = String.Empty
			Me.TextBody = String.Empty

			_toRoles = New List(Of Integer)()
			_toEmails = New List(Of String)()
			_ccRoles = New List(Of Integer)()
			_ccEmails = New List(Of String)()
			_bccRoles = New List(Of Integer)()
			_bccEmails = New List(Of String)()
		End Sub

		Public Property ToEmails As List(Of String)
			Get
				' Created on first read, so callers can Add without checking for Nothing.
				If _toEmails Is Nothing Then _toEmails = New List(Of String)()
				Return _toEmails
			End Get
			Set(value As List(Of String))
				_toEmails = value
			End Set
		End Property

		Public Property ToRoles As List(Of Integer)
			Get
				If _toRoles Is Nothing Then _toRoles = New List(Of Integer)()
				Return _toRoles
			End Get
			Set(value As List(Of Integer))
				_toRoles = value
			End Set
		End Property

		Public Property CcEmails As List(Of String)
			Get
				If _ccEmails Is Nothing Then _ccEmails = New List(Of String)()
				Return _ccEmails
			End Get
			Set(value As List(Of String))
				_ccEmails = value
			End Set
		End Property

		Public Property CcRoles As List(Of Integer)
			Get
				If _ccRoles Is Nothing Then _ccRoles = New List(Of Integer)()
				Return _ccRoles
			End Get
			Set(value As List(Of Integer))
				_ccRoles = value
			End Set
		End Property

		Public Property BccEmails As List(Of String)
			Get
				If _bccEmails Is Nothing Then _bccEmails = New List(Of String)()
				Return _bccEmails
			End Get
			Set(value As List(Of String))
				_bccEmails = value
			End Set
		End Property

		Public Property BccRoles As List(Of Integer)
			Get
				If _bccRoles Is Nothing Then _bccRoles = New List(Of Integer)()
				Return _bccRoles
			End Get
			Set(value As List(Of Integer))
				_bccRoles = value
			End Set
		End Property

		Public Function IsValid() As Boolean
			' A template needs a subject plus at least one body. Send itself only checks the
			' bodies.
			If String.IsNullOrEmpty(Me.Subject) Then Return False
			If String.IsNullOrEmpty(Me.HtmlBody) And String.IsNullOrEmpty(Me.TextBody) Then Return False
			Return True
		End Function

	End Structure


End Namespace
