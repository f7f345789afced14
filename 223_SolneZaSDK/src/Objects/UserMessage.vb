Imports System.Web
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc

Namespace Objects
Public Class UserMessage
	Inherits ObjectBase

	Public Sub New()
		UseApplicationDataField = False
		TableName = GetTableName(CommonObjectTable.UserMessages)
		KeyColumns = GetKeyColumns(CommonObjectTable.UserMessages).Split(","c)
		SetValue(ColumnName(UserMessageOption.USERID), -1)
		SetValue(ColumnName(UserMessageOption.MESSAGEID), -1)
		AdvancedSort.Add(ColumnName(UserMessageOption.SENTDATE), 1)
		RowStatus = RowStatus.New
	End Sub

	Public Sub New(userId As Integer, messageId As Integer)
		Me.New()
		SetValue(ColumnName(UserMessageOption.USERID), userId)
		SetValue(ColumnName(UserMessageOption.MESSAGEID), messageId)
		ValidateKeys()
		If Not Find() Then Throw New Exception(Resources.Objects.User.Message_NotFoundFormat(userId))
	End Sub


	Public Property UserId() As Integer
		Get
			Return GetIntegerValue(ColumnName(UserMessageOption.USERID))
		End Get
		Set(value As Integer)
			SetValue(ColumnName(UserMessageOption.USERID), value)
		End Set
	End Property

	Public Property MessageId() As Integer
		Get
			Return GetIntegerValue(ColumnName(UserMessageOption.MESSAGEID))
		End Get
		Set(value As Integer)
			SetValue(ColumnName(UserMessageOption.MESSAGEID), value)
		End Set
	End Property

	Public Property Subject() As String
		Get
			Return GetStringValue(ColumnName(UserMessageOption.SUBJECT))
		End Get
		Set(value As String)
			SetValue(ColumnName(UserMessageOption.SUBJECT), value)
		End Set
	End Property

	''' <summary>
	''' Gets or sets the message.
	''' </summary>
	''' <value>
	''' The message.
	''' </value>
	Public Property Message() As String
		Get
			Return GetStringValue(ColumnName(UserMessageOption.MESSAGE))
		End Get
		Set(value As String)
			SetValue(ColumnName(UserMessageOption.MESSAGE), value)
		End Set
	End Property

	''' <summary>
	''' Gets or sets a value indicating whether this <see cref="UserMessage"/> is read.
	''' </summary>
	''' <value>
	'''   <c>true</c> if read; otherwise, <c>false</c>.
	''' </value>
	Public Property Read() As Boolean
		Get
			Return GetIntegerValue(ColumnName(UserMessageOption.ISREAD)).Equals(1)
		End Get
		Set(value As Boolean)
			SetValue(ColumnName(UserMessageOption.ISREAD), IIf(value, 1, 0))
		End Set
	End Property

	''' <summary>
	''' Gets or sets a value indicating whether the user can "mark" the message as unread.
	''' </summary>
	''' <value>
	'''   <c>true</c> if the user has to read the message again; otherwise, <c>false</c>.
	''' </value>
	Public Property ForceRead() As Boolean
		Get
			Return GetIntegerValue(ColumnName(UserMessageOption.FORCEREAD)).Equals(1)
		End Get
		Set(value As Boolean)
			SetValue(ColumnName(UserMessageOption.FORCEREAD), IIf(value, 1, 0))
		End Set
	End Property

	''' <summary>
	''' Gets or sets the sent date.
	''' </summary>
	''' <value>
	''' The sent date.
	''' </value>
	Public Property SentDate() As DateTime
		Get
			Return Dates.UniversalTimeToCurrentTimeZone(DateTime.SpecifyKind(GetDateTimeValue(ColumnName(UserMessageOption.SENTDATE)), DateTimeKind.Utc))
		End Get
		Set(value As DateTime)
			If value.Kind <> DateTimeKind.Utc Then value = value.ToUniversalTime
			SetValue(ColumnName(UserMessageOption.SENTDATE), value)
		End Set
	End Property

	''' <summary>Gets the current user's messages.</summary>
	''' <returns>An <see cref="ObjectList"/> that contains the user's messages.</returns>
	Public Shared Function GetMyMessages() As ObjectList
		If Not Utility.IsWebEnvironment Then Throw New NotSupportedException(My.Resources.OnlySupportWeb)

		Dim where As New WhereList
		Dim db As New UserMessage
		where.Add(db.ColumnName(UserMessageOption.USERID), Session.GetCurrentUser().UserId)
		Return db.GetObjectList(where)
	End Function

	''' <summary>Gets the user's messages.</summary>
	''' <param name="userId">The user identifier.</param>
	''' <returns>An <see cref="ObjectList" /> that contains the user's messages.</returns>
	Public Shared Function GetMessages(userId As Integer) As ObjectList
		If Not Utility.IsWebEnvironment Then Throw New NotSupportedException(My.Resources.OnlySupportWeb)

		Dim db As New UserMessage
		Dim where As New WhereList
		where.Add(db.ColumnName(UserMessageOption.USERID), userId)
		Return db.GetObjectList(where)
	End Function

	''' <summary>Gets the user's messages.</summary>
	''' <param name="after">The after date.</param>
	''' <returns>An <see cref="ObjectList" /> that contains the user's messages.</returns>
	Public Shared Function GetMyMessages(after As DateTime) As ObjectList
		If Not Utility.IsWebEnvironment Then Throw New NotSupportedException(My.Resources.OnlySupportWeb)

		Dim db As New UserMessage
		Dim where As New WhereList
		where.Add(db.ColumnName(UserMessageOption.USERID), Session.GetCurrentUser().UserId)
		where.Add(db.ColumnName(UserMessageOption.SENTDATE), ColumnOperator.GreaterThan, Dates.CurrentTimeZoneToUniversalTime(after))
		Return db.GetObjectList(where)
	End Function

	''' <summary>Gets the user's messages after a specified date.</summary>
	''' <param name="userId">The user identifier.</param>
	''' <param name="after">The after date.</param>
	''' <returns>An <see cref="ObjectList" /> that contains the user's messages sent after a specified date.</returns>
	Public Shared Function GetMessages(userId As Integer, after As DateTime) As ObjectList
		If Not Utility.IsWebEnvironment Then Throw New NotSupportedException(My.Resources.OnlySupportWeb)

		Dim db As New UserMessage
		Dim where As New WhereList
		where.Add(db.ColumnName(UserMessageOption.USERID), userId)
		where.Add(db.ColumnName(UserMessageOption.SENTDATE), ColumnOperator.GreaterThan, Dates.CurrentTimeZoneToUniversalTime(after))
		Return db.GetObjectList(where)
	End Function


	''' <summary>Gets the selected message.</summary>
	''' <returns>The <see cref="UserMessage"/> object that represents the selected message.</returns>
	Public Shared Function GetSelectedMessage() As UserMessage
		If Utility.PageLoadVariables(ObjectType.UserMessage) Is Nothing Then
			Dim messageId As String = HttpContext.Current.Request.QueryString(A.a(392259896))
			If messageId IsNot Nothing AndAlso IsNumeric(messageId) Then
				Utility.PageLoadVariables(ObjectType.UserMessage) = New UserMessage(Session.GetCurrentUser().UserId, CInt(messageId))
				Return DirectCast(Utility.PageLoadVariables(ObjectType.UserMessage), UserMessage)
			Else
				Return Nothing
			End If
		Else
			Return DirectCast(Utility.PageLoadVariables(ObjectType.UserMessage), UserMessage)
		End If
	End Function
End Class
End Namespace
