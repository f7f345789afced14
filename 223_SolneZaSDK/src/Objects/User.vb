Imports System.Text
Imports System.Text.RegularExpressions
Imports SolneZa.Helper
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Mail
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Security

Namespace Objects

    ''' <summary>
    ''' This class can be used to edit, add, and delete users.
    ''' </summary>
    Public Class User : Inherits ObjectBase

#Region " Static Data "

        ''' <summary>
        ''' Accepts either a single word character, or a run that starts with a word character or
        ''' dash, continues with any mix of spaces, underscores, word characters, dots and dashes,
        ''' and ends with a word character. For example "a" and "-ab" match, while ".ab" fails on
        ''' its first character and "ab." fails on its last.
        ''' </summary>
        Public Const UserNameRegex As String = "^[\w]$|^[\w\-][ _\w\.\-]*[\w]$"
        ''' <summary>
        ''' Allows word characters, dollar signs, dots, dashes and plus signs before the @. After it
        ''' comes a host label of letters, digits or dashes, optional further dotted labels, and one
        ''' or two closing dotted parts of 2 to 10 letters each. A value with nothing dotted after
        ''' the @ fails, because the closing group must occur at least once.
        ''' </summary>
        Public Const EmailRegex As String = "^[$\w\.\-\+]+@[a-zA-Z0-9\-]+(\.[a-zA-Z0-9\-]{1,})*(\.[a-zA-Z]{2,10}){1,2}$"

#End Region

#Region " Private Data "

        ''' <summary>
        ''' Typed as Object so that Nothing can mean "not yet known"; once resolved it holds a
        ''' Boolean. PreSave and IsSubAdmin fill it from a query column when one is present, and
        ''' IsSubAdmin otherwise fills it from a Role lookup. PreFind resets it to Nothing so the
        ''' next load reads it again.
        ''' </summary>
        Private _isAdmin As Object = Nothing
        ''' <summary>
        ''' Fallback for RoleName. PreSave copies the joined display-name column here before
        ''' dropping that column from ObjectData, so RoleName still returns a value after the column
        ''' is gone.
        ''' </summary>
        Private _roleDisplayName As String = String.Empty
        ''' <summary>
        ''' Lazily resolved cache behind TimeZone and TimeZoneId. Both setters replace it together
        ''' with the stored id, so the cached zone and the stored id stay in step.
        ''' </summary>
        Private _timeZone As TimeZoneInfo = Nothing
        ''' <summary>
        ''' Fallback for SubUserCount, filled by PreSave when it removes the count column from
        ''' ObjectData.
        ''' </summary>
        Private _subuserCount As Integer
        ''' <summary>
        ''' Plain-text password kept only in memory after the Password setter or ResetPassword runs.
        ''' The Password getter returns it before trying to decrypt the stored copy, so callers can
        ''' read a newly set password even when the decryptable copy is blanked.
        ''' </summary>
        Private _temporaryPassword As String

#End Region

#Region " Static Data "

        ''' <summary>
        ''' Six notification keys. Three of them are also the command names passed to
        ''' ExecuteModuleCommand: the first by Suspend, the third by SetPassword and ResetPassword,
        ''' and the fourth by SetLastLogin.
        ''' </summary>
        Public Shared DefaultNotifications As String() = New String() {__(392277771), __(392258176), __(392258229), __(392258143),
                                                                       __(392258126), __(392277920)}

#End Region

#Region " Constructors "

        ''' <summary>
        ''' Builds an unsaved user: the table and key set-up, the join used by list queries, and
        ''' defaults for the values behind UserId, SubUserOwnerId, LastLoginIp and LastLogin. The id
        ''' constructor and every list builder in this class start from here.
        ''' </summary>
        Public Sub New()
            Me.TableName = __(392265558)
            ' String.Split with no arguments splits on whitespace, so the key list has one entry
            ' per whitespace-separated name. GetChildRecords later builds its row-lookup key from
            ' these entries, in this order.
            Me.KeyColumns = __(392290164).Split()
            ' UserId and SubUserOwnerId start at 0 through SetValue rather than through their
            ' setters, because the UserId setter rejects values below 1. A SubUserOwnerId of 0 is
            ' what makes IsSubUser false.
            Me.SetValue(__(392290164), CInt(0))
            Me.SetValue(__(392258113), CInt(0))
            Me.DefaultSortColumn = __(392265498)
            ' The select list comes from one delimited string, split on each character of a second
            ' string and expanded by GetSelectColumnsFromArray.
            Me.SelectColumns = Misc.Database.GetSelectColumnsFromArray(__(392258152).Split(__(392295308).ToCharArray()))
            Me.SelectTables.Add(__(392265558))
            Me.SelectTables.Add(__(392269797))
            ' Joins the second select table to the user table with a table-to-table equality. Each
            ' row returned by list queries therefore also carries that table's columns, and
            ' RoleName, SubUserCount and IsSubAdmin read such extra columns when they exist.
            Me.SelectWhere.Add(__(392257887), ColumnOperator.TableEqual, __(392257862))
            Me.SetValue(__(392278191), __(392257905))
            ' The last-login value starts at a fixed UTC date instead of being empty, so LastLogin
            ' and LastLoginUtc always have a DateTime to return. LastLogin converts this date to
            ' the current time zone like any other value.
            Me.SetValue(__(392257891), New DateTime(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc))
            ' Set last, so the object is marked New after the defaults above. UserId and UserName,
            ' and in the web also OwnerId and SubUserOwnerId, refuse changes only once the status
            ' is DataModified or NotModified, so a new object can still take keys and ownership.
            Me.RowStatus = Objects.RowStatus.New
        End Sub

        ''' <summary>
        ''' Looks up a user based on a user id provided.
        ''' </summary>
        Public Sub New(ByVal UserId As Integer)
            ' Loads an existing user. The id goes straight into the key value, ValidateKeys
            ' rejects ids below 1 with ArgumentOutOfRangeException, and a failed Find becomes
            ' ObjectNotFoundException, so a constructed instance is always backed by a found row.
            ' GetParentRoleId, GetSelectedUser and the subuser checks in RoleId, CanDelete,
            ' CanRead and CanSave rely on this throwing.
            Me.New()
            Me.SetValue(__(392290164), UserId)
            Me.ValidateKeys()
            If Not Me.Find() Then
                Throw New ObjectNotFoundException(Resources.Objects.[User].Message_NotFoundFormat(UserId))
            End If
        End Sub

#End Region

#Region " Public Properties "

        Public Overrides ReadOnly Property SearchDisplay As String
            Get
                Return UserName
            End Get
        End Property

        ''' <summary>
        ''' Chooses one of two URL formats by IsSubUser and fills in UserId. Inside an HTTP request
        ''' the app-relative result is made absolute; outside one the formatted string is returned
        ''' unchanged.
        ''' </summary>
        Public Overrides ReadOnly Property SearchUrl As String
            Get
                Dim url As String = String.Empty

                If IsSubUser Then
                    url = String.Format(__(392257808), UserId)
                Else
                    url = String.Format(__(392257826), UserId)
                End If

                If System.Web.HttpContext.Current IsNot Nothing Then
                    url = System.Web.VirtualPathUtility.ToAbsolute(url)
                End If

                Return url
            End Get
        End Property

        Public Overrides ReadOnly Property SearchGroup As String
            Get
                Return __(392257785)
            End Get
        End Property

        <DatabaseField("tc_users.user_id")>
        Public Property UserId As Integer
            Get
                Return Me.GetIntegerValue(__(392290164))
            End Get
            Set(value As Integer)
                ' Values below 1 are rejected. Once the object has been loaded (NotModified) or
                ' loaded and edited (DataModified), any assignment throws SecurityException, even
                ' of the same id, so only new objects can take an id.
                If value < 1 Then Throw New ArgumentOutOfRangeException(__(392277161))
                If Me.RowStatus = Objects.RowStatus.DataModified Or Me.RowStatus = Objects.RowStatus.NotModified Then
                    Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                End If
                Me.SetValue(__(392290164), value)
            End Set
        End Property

        ''' <summary>
        ''' Username should only contain alphanumeric characters. Underscores, and dashes.
        ''' </summary>
        ''' <remarks>The Usernames are not case sensitive and have to be unique. 
        ''' This means that if a subadmin has User1 for user and admin creates Ueer1 then the subadmin 
        ''' cannot create the user because a user with that name already exists</remarks>
        <DatabaseField("tc_users.user_name")>
        Public Property UserName As String
            Get
                Return Me.GetStringValue(__(392265498))
            End Get
            Set(value As String)
                ' Null or empty names are rejected. On a loaded object the name may only be
                ' reassigned to a value equal to the current one under VB string inequality. Any
                ' different value throws SecurityException, so an existing user cannot be renamed
                ' through this property.
                If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException(__(392257773))
                If Me.RowStatus = Objects.RowStatus.DataModified Or Me.RowStatus = Objects.RowStatus.NotModified Then
                    If Me.UserName <> value Then
                        Throw New Security.SecurityException(
                            Resources.GlobalMessages.Message_AccessDenied &
                            String.Format(__(392257692), __(392257773)))
                    End If
                End If

                Me.SetValue(__(392265498), value)
            End Set
        End Property

        ''' <summary>
        ''' Role associated to the user object
        ''' </summary>
        ''' <value>Role Id</value>
        ''' <returns>Role Id associated to user object</returns>
        <DatabaseField("tc_users.role_id")>
        Public Property RoleId As Integer
            Get
                ' Falls back to -1 when no role is stored. IsSubAdmin and the Password setter
                ' treat that as "no role" through their checks for values below 1.
                Return GetIntegerValue(__(392269716), -1)
            End Get
            Set(value As Integer)
                ' All checks below run only in a web environment; elsewhere the value is stored
                ' directly. In the web, a user can never assign a role to their own account, not
                ' even the role they already have.
                If Utility.IsWebEnvironment() Then
                    If Session.GetCurrentUser().UserId = Me.UserId Then _
                        Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)

                    Dim currentUser As User = GetCurrentUser()
                    ' A sub-admin may only assign roles of type User that share the sub-admin's
                    ' OwnerId. The global security flag is set just long enough to load the Role
                    ' and is restored in Finally, so a thrown exception does not leave checks
                    ' disabled for later code.
                    If currentUser.IsSubAdmin() Then
                        Dim bCheck As Boolean = GlobalSkipSecurityCheck
                        GlobalSkipSecurityCheck = True
                        Try
                            Dim newRole As Role = New Role(value)
                            If newRole.RoleType <> Objects.RoleType.User Or newRole.OwnerId <> currentUser.OwnerId Then _
                                Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                        Finally
                            GlobalSkipSecurityCheck = bCheck
                        End Try
                    ElseIf currentUser.IsAdmin() Then
                        Dim newRole As Role = New Role(value)
                        If newRole.OwnerId <> 1 And newRole.OwnerId <> 2 Then
                            If OwnerId > 0 AndAlso newRole.OwnerId = OwnerId Then
                                'For saving changes to an existing user
                            Else
                                Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                            End If
                        End If
                    End If

                    ' For a loaded user, the new role must match the current one in role type,
                    ' sub-admin flag and owner; the current role is read through RoleId before the
                    ' value is stored. Any difference throws, so a user can move between
                    ' equivalent roles but not across role kinds or owners.
                    If Me.RowStatus = Objects.RowStatus.DataModified Or Me.RowStatus = Objects.RowStatus.NotModified Then
                        Dim bCheck As Boolean = GlobalSkipSecurityCheck
                        GlobalSkipSecurityCheck = True
                        Try
                            'Do not allow role to get changed to a different type of role (admin
                            'to subadmin or subadmin to user). This would be a privilege escalation.
                            Dim oldRole As Role = New Role(Me.RoleId)
                            Dim newRole As Role = New Role(value)
                            If oldRole.RoleType <> newRole.RoleType _
                                Or oldRole.IsSubAdminRole <> newRole.IsSubAdminRole _
                                Or oldRole.OwnerId <> newRole.OwnerId Then

                                Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                            End If
                        Finally
                            GlobalSkipSecurityCheck = bCheck
                        End Try
                    End If

                    'subuser cant change the role to next level up.
                    If IsSubUser Then
                        ' A subuser (SubUserOwnerId above 0) must hold exactly the role of the
                        ' user who owns it. The owner is loaded with checks off, and
                        ' ObjectNotFoundException results if that owner no longer exists.
                        Dim bCheck As Boolean = GlobalSkipSecurityCheck
                        GlobalSkipSecurityCheck = True
                        Try
                            Dim subUserOwner As New User(SubUserOwnerId)
                            If subUserOwner.RoleId <> value Then _
                                Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                        Finally
                            GlobalSkipSecurityCheck = bCheck
                        End Try
                    End If
                End If

                ' Reached only when every applicable check above has passed.
                Me.SetValue(__(392269716), value)
            End Set
        End Property

        ''' <summary>
        ''' Display name for the role associated to the user object
        ''' </summary>
        ''' <value>Display Name</value>
        ''' <returns>Display name for role associated to the user</returns>
        ''' <remarks>If this is a web environment, and the role ID is equal to '1', SysAdm will be returned. 
        ''' Otherwise, the appropriate role will be returned from the database.</remarks>
        <DatabaseField("tc_roles.display_name")>
        Public ReadOnly Property RoleName As String
            Get
                ' In the web, role 1 returns the sysadmin resource text without touching the data.
                ' Otherwise the joined display-name column wins when present. After PreSave has
                ' moved that column out, the cached copy is returned, which is an empty string for
                ' a user that never had the column.
                If Utility.IsWebEnvironment() Then
                    If Me.RoleId.Equals(1) Then Return Resources.GlobalMessages.__SYSADMIN
                End If

                If Me.ObjectData.Columns.Contains(__(392257681)) Then Return Me.GetStringValue(__(392257681))

                Return Me._roleDisplayName
            End Get
        End Property

        Public ReadOnly Property SubUserCount As Integer
            Get
                ' Prefers the count column from the list query. After PreSave removes that column
                ' the cached count is used, which is 0 for a user that never carried it.
                If Me.ObjectData.Columns.Contains(__(392257722)) Then Return Me.GetIntegerValue(__(392257722))
                Return Me._subuserCount
            End Get
        End Property

        ''' <summary>
        ''' Owner Id of the user, this is the administrator or subadmin user who created this user account
        ''' </summary>
        <DatabaseField("tc_users.owner_id")>
        Public Property OwnerId As Integer
            Get
                Return Me.GetIntegerValue(__(392269636))
            End Get
            Set(value As Integer)
                ' Values below 1 are rejected; PreSave separately looks for an OwnerId of 0 on new
                ' rows and then calls SetOwnerAutomatically. In the web, ownership is fixed once
                ' the object is loaded.
                If value < 1 Then Throw New ArgumentOutOfRangeException(__(392269687))
                If Utility.IsWebEnvironment() Then
                    If Me.RowStatus = Objects.RowStatus.DataModified Or Me.RowStatus = Objects.RowStatus.NotModified Then
                        Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                    End If
                End If
                Me.SetValue(__(392269636), value)
            End Set
        End Property

        ''' <summary>
        ''' Friendly name of the OwnerId of the user
        ''' </summary>
        Public ReadOnly Property OwnerIdFriendlyName As String
            Get
                ' GetUserName maps owners 0, 1 and 2 to fixed text without a lookup. Other ids are
                ' read with security checks off and cached per page load.
                Return User.GetUserName(Me.OwnerId)
            End Get
        End Property

        ''' <summary>
        ''' Password with which the user can login to his account.
        ''' </summary>
        ''' <remarks>Password will be encrypted in the database.</remarks>
        Public Property Password As String
            Get
                ' Order of preference: the in-memory plain text from this instance, then the
                ' decrypted stored copy, then an empty string. The empty string comes back, for
                ' example, when decryptable passwords are disabled and the object was just loaded.
                Dim dbCachedPassword As String = Me.GetStringValue(__(392257702))
                If Not String.IsNullOrEmpty(Me._temporaryPassword) Then Return Me._temporaryPassword
                If Not String.IsNullOrEmpty(dbCachedPassword) Then Return Encryption.DecryptString128Bit(Me.GetStringValue(__(392257702)))
                Return String.Empty
            End Get
            Set(value As String)
                ' Empty input always throws. Password rules are checked only when a role is set
                ' (RoleId above 0), using this user's owner and type, so a new user whose role is
                ' assigned after the password skips them. The first failing rule decides the
                ' message, checked in the order length, uppercase, numeric, non-alphanumeric.
                If String.IsNullOrEmpty(value) Then Throw New Exception(Resources.Objects.[User].Message_PasswordRequired)

                Dim securityConfig = New SecurityConfig()
                If Me.RoleId > 0 Then
                    Dim check As PasswordCheck = securityConfig.CheckPasswordRules(Me.OwnerId, Me.UserType, value)
                    If Not check.PassedLength Then _
                        Throw _
                            New Exception(
                            Resources.Objects.[User].Message_PasswordLengthFormat(securityConfig.MinPasswordLength))
                    If Not check.PassedUpperCaseChars Then
                        Throw _
                            New Exception(
                            Resources.Objects.[User].Message_PasswordUpperCaseCharactersFormat(
                                securityConfig.UpperCaseCharacters))
                    End If
                    If Not check.PassedNumericChars Then
                        Throw _
                            New Exception(
                            Resources.Objects.[User].Message_PasswordNumericCharactersFormat(
                                securityConfig.NumericCharacters))
                    End If
                    If Not check.PassedNonAlphaNumericChars Then
                        Throw _
                            New Exception(
                            Resources.Objects.[User].Message_PasswordNonAlphaNumericCharactersFormat(
                                securityConfig.NonAlphaNumericCharacters))
                    End If
                End If

                ' An optional pattern stored as a database value adds one more rule. When that
                ' value is empty, no extra check runs.
                Dim customPasswordValidationRegex = Utility.GetDatabaseValue(__(392257625))
                If Not String.IsNullOrEmpty(customPasswordValidationRegex) Then
                    If Not Regex.IsMatch(value, customPasswordValidationRegex) Then _
                        Throw _
                            New Exception(Resources.Objects.[User].Message_CustomPasswordValidation)
                End If

                'Update our session id so our logged in users get logged out
                Me.CustomFields(__(392257658)) = Guid.NewGuid().ToString()

                ' The reversible encrypted copy is written when decryptable passwords are allowed
                ' or when the object is NewModified. Otherwise the stored copy is blanked and only
                ' the salted hash remains, so Password can later return the value only while
                ' _temporaryPassword holds it.
                If securityConfig.DisableDecryptablePasswords And Me.RowStatus <> Objects.RowStatus.NewModified Then
                    Me.SetValue(__(392257702), String.Empty)
                Else
                    Me.SetValue(__(392257702), Encryption.EncryptString128Bit(value))
                End If

                ' A fresh 16-character salt is drawn on every change, and the stored hash is
                ' SHA-512 of the password followed by that salt. ComparePassword recomputes
                ' exactly this concatenation, so both places must keep the same order.
                Dim salt As String = Random.RandomString(16, True, True)
                Me.SetValue(__(392257637), salt)
                Me.SetValue(__(392257553), Hash.GetHashString(Algorithm.SHA512, value + salt))
                ' Keeps the plain text for the Password getter and for UpdateSaltAndHash on this
                ' same instance.
                _temporaryPassword = value
            End Set
        End Property

        Public Property RequiresTwoStepVerification As Boolean
            Get
                ' An unset custom field converts to False through CBool.
                Return CBool(Me.CustomFields(__(392257597)))
            End Get
            Set(value As Boolean)
                ' Only a real change rotates the session-id custom field, the same field the
                ' Password setter renews. Assigning the current value leaves existing sessions
                ' untouched.
                If value <> Me.RequiresTwoStepVerification Then _
                    Me.CustomFields(__(392257658)) = Guid.NewGuid().ToString()
                Me.CustomFields(__(392257597)) = value
            End Set
        End Property

        Public Property FtpRequiresTwoStepVerification As Boolean
            Get
                Return CBool(Me.CustomFields(__(392259547)))
            End Get
            Set(value As Boolean)
                Me.CustomFields(__(392259547)) = value
            End Set
        End Property

        Public Property FtpSkipTwoStepVerificationIfKnownIp As Boolean
            Get
                Return CBool(Me.CustomFields(__(392259573)))
            End Get
            Set(value As Boolean)
                Me.CustomFields(__(392259573)) = value
            End Set
        End Property

        Public Property TwoStepVerificationSecret As String
            Get
                ' CStr of an unset custom field gives Nothing, not an empty string.
                Return CStr(Me.CustomFields(__(392259468)))
            End Get
            Set(value As String)
                Me.CustomFields(__(392259468)) = value
            End Set
        End Property

        ''' <summary>
        ''' Should be called after the password has been changed.
        ''' </summary>
        Public Sub UpdateSaltAndHash()
            ' Recomputes the salt and hash from whatever the Password getter returns. When it
            ' returns empty (no in-memory text and no decryptable copy stored), nothing changes
            ' and the existing salt and hash stay in place.
            Dim rawPassword As String = Me.Password
            If Not String.IsNullOrEmpty(rawPassword) Then
                Dim salt As String = Random.RandomString(16, True, True)
                Me.SetValue(__(392257637), salt)
                Me.SetValue(__(392257553), Hash.GetHashString(Algorithm.SHA512, rawPassword + salt))
            End If
        End Sub

        ''' <summary>
        ''' Status of the user account
        ''' </summary>
        <DatabaseField("tc_users.status")>
        Public Property Status As UserStatus
            Get
                ' An unstored status defaults to 2. Enum.Parse accepts numeric strings, so any
                ' stored integer round-trips, even one that names no UserStatus member.
                Return CInt([Enum].Parse(GetType(UserStatus), GetIntegerValue(__(392290387), 2).ToString()))
            End Get
            Set(value As UserStatus)
                Dim i As Integer = value
                Me.SetValue(__(392290387), i)
            End Set
        End Property

        ''' <summary>
        ''' Time of user's last login in the current time zone
        ''' </summary>
        Public ReadOnly Property LastLogin As DateTime
            Get
                ' Reads the stored UTC value and converts it with
                ' Dates.UniversalTimeToCurrentTimeZone. LastLoginUtc returns the same value
                ' unconverted.
                Return Dates.UniversalTimeToCurrentTimeZone(Me.GetDateTimeValue(__(392257891)))
            End Get
        End Property

        ''' <summary>
        ''' Time of user's last login in universal time
        ''' </summary>
        Public ReadOnly Property LastLoginUtc As DateTime
            Get
                Return Me.GetDateTimeValue(__(392257891))
            End Get
        End Property

        ''' <summary>
        ''' IPAddress of the last loggedin IP of this user
        ''' </summary>
        Public Property LastLoginIp As String
            Get
                ' When the signed-in web user is in demo mode, every user's last-login IP reads as
                ' the caller's own client IP instead of the stored value. Otherwise the stored
                ' value is returned.
                If Utility.IsWebEnvironment() Then
                    If Session.IsAuthenticated() Then
                        Dim currentUser As User = Session.GetCurrentUser()
                        If currentUser.DemoMode Then Return Utility.GetWebClientIp()
                    End If
                End If
                Return Me.GetStringValue(__(392278191))
            End Get
            Set(value As String)
                ' Nothing is rejected, but an empty string is accepted.
                If IsNothing(value) Then Throw New ArgumentNullException(__(392259504))
                Me.SetValue(__(392278191), value)
            End Set
        End Property

        ''' <summary>
        ''' Current billing ID associated with the user
        ''' </summary>
        ''' <value>Billing ID</value>
        ''' <returns>Current billing ID associated to the user</returns>
        <DatabaseField("tc_users.billing_id")>
        Public Property BillingId As String
            Get
                Return Me.GetStringValue(__(392261677))
            End Get
            Set(value As String)
                Me.SetValue(__(392261677), value)
            End Set
        End Property

        ''' <summary>
        ''' Current user billing status
        ''' </summary>
        ''' <value>SolneZa.Objects.BillingStatus enumerable</value>
        ''' <returns>User's billing status</returns>
        <DatabaseField("tc_users.billing_status")>
        Public Property BillingStatus As BillingStatus
            Get
                ' Stored as an integer, defaulting to 1 when absent, and converted to
                ' BillingStatus on return.
                Return Me.GetIntegerValue(__(392263642), 1)
            End Get
            Set(value As BillingStatus)
                Dim i As Integer = value
                Me.SetValue(__(392263642), i)
            End Set
        End Property

        ''' <summary>
        ''' Current user demo mode status
        ''' </summary>
        ''' <value>Demo Mode</value>
        ''' <returns>True if the current user is in demo mode, false if not</returns>
        Public Property DemoMode As Boolean
            Get
                ' Kept in AppData rather than in a table column, so it is not part of the user
                ' row.
                Return CBool(Me.AppData.GetValue(__(392259422)))
            End Get
            Set(value As Boolean)
                Me.AppData.SetValue(__(392259422), value)
            End Set
        End Property

        Public ReadOnly Property IsSubUser As Boolean
            Get
                ' Derived only from SubUserOwnerId. The constructor starts that value at 0, so a
                ' fresh user is not a subuser until it is set above 0.
                Return SubUserOwnerId > 0
            End Get
        End Property

        <DatabaseField("tc_users.subuser_owner_id")>
        Public Property SubUserOwnerId As Integer
            Get
                Return Me.GetIntegerValue(__(392258113))
            End Get
            Set(value As Integer)
                ' Like OwnerId, this can only change in the web while the object is new. Unlike
                ' OwnerId there is no range check, so 0 or negative values are stored as given.
                If Utility.IsWebEnvironment() Then
                    If Me.RowStatus = Objects.RowStatus.DataModified Or Me.RowStatus = Objects.RowStatus.NotModified Then
                        Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                    End If
                End If

                Me.SetValue(__(392258113), value)
            End Set
        End Property

        <DatabaseField("tc_users.external_id")>
        Public Property ExternalId As String
            Get
                Return Me.GetStringValue(__(392259400))
            End Get
            Set(value As String)
                ' Nothing is turned into an empty string instead of being rejected.
                If value Is Nothing Then value = String.Empty
                Me.SetValue(__(392259400), value)
            End Set
        End Property

        <DatabaseField("tc_users.first_name")>
        Public Property FirstName As String
            Get
                Return Me.GetStringValue(__(392259446))
            End Get
            Set(value As String)
                Me.SetValue(__(392259446), value)
            End Set
        End Property

        <DatabaseField("tc_users.last_name")>
        Public Property LastName As String
            Get
                Return Me.GetStringValue(__(392259431))
            End Get
            Set(value As String)
                ' LastName, and the address, city, state, country, zip, phone and email setters
                ' that follow, reject Nothing but accept empty strings.
                If IsNothing(value) Then Throw New ArgumentNullException(__(392259351))
                Me.SetValue(__(392259431), value)
            End Set
        End Property

        ''' <summary>
        ''' Read-Only property that composites the FirstName and LastName of a user
        ''' </summary>
        <DatabaseField("concat(first_name, ' ', last_name)", "first_name || ' ' || last_name")>
        Public ReadOnly Property FullName As String
            Get
                ' Each part is trimmed before formatting and the result is trimmed again. This
                ' removes leading or trailing whitespace left over when one part is empty.
                Return String.Format(__(392290790), FirstName.Trim(), LastName.Trim()).Trim()
            End Get
        End Property

        Public Property AllAddress As String
            Get
                ' Starts from Address1 and appends Address2 and Address3 only when they are
                ' non-empty, each through a format that receives a line feed and the line. Blank
                ' lines therefore do not appear in the result.
                Dim address As New StringBuilder(Me.Address1)
                If Not String.IsNullOrEmpty(Me.Address2) Then _
                    address.AppendFormat(__(392283203), ControlChars.Lf, Me.Address2)

                If Not String.IsNullOrEmpty(Me.Address3) Then _
                    address.AppendFormat(__(392283203), ControlChars.Lf, Me.Address3)

                Return address.ToString()
            End Get
            Set(value As String)
                ' A fixed string is removed from the input before it is split on line feeds. Split
                ' always returns at least one element, so Address1 is always assigned. Passing
                ' Nothing fails on the Replace call.
                Dim str As String = __(392286373)
                Dim addressLines = value.Replace(str, String.Empty).Split(New Char() {ControlChars.Lf})

                For i As Integer = 0 To addressLines.Length - 1
                    Dim addExtraLines As Boolean = False
                    If i > 2 Then addExtraLines = True

                    If addExtraLines Then
                        Me.SetValue(__(392259338), Me.Address3 + __(392285438) + addressLines(i))
                    Else
                        Me.SetValue(String.Format(__(392259389), i + 1), addressLines(i))
                    End If
                Next

                ' clear values otherwise - in case the user sets this property twice!
                For i As Integer = addressLines.Length + 1 To 3
                    ' Blanks the fields that received no line this time. With one line the loop
                    ' runs for 2 and 3, blanking Address2 and Address3; with three or more lines
                    ' it does not run.
                    Me.SetValue(String.Format(__(392259389), i), String.Empty)
                Next
            End Set
        End Property

        <DatabaseField("tc_users.address1")>
        Public Property Address1 As String
            Get
                Return Me.GetStringValue(__(392259370))
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException(__(392259293))
                Me.SetValue(__(392259370), value)
            End Set
        End Property

        <DatabaseField("tc_users.address2")>
        Public Property Address2 As String
            Get
                Return Me.GetStringValue(__(392259280))
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException(__(392259267))
                Me.SetValue(__(392259280), value)
            End Set
        End Property

        <DatabaseField("tc_users.address3")>
        Public Property Address3 As String
            Get
                Return Me.GetStringValue(__(392259338))
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException(__(392259318))
                Me.SetValue(__(392259338), value)
            End Set
        End Property

        <DatabaseField("tc_users.city")>
        Public Property City As String
            Get
                Return Me.GetStringValue(__(392259309))
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException(__(392259296))
                Me.SetValue(__(392259309), value)
            End Set
        End Property

        <DatabaseField("tc_users.state")>
        Public Property State As String
            Get
                Return Me.GetStringValue(__(392259223))
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException(__(392259211))
                Me.SetValue(__(392259223), value)
            End Set
        End Property

        <DatabaseField("tc_users.country")>
        Public Property Country As String
            Get
                Return Me.GetStringValue(__(392259262))
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException(__(392259248))

                ' Empty strings are stored without a lookup. Any other value runs a count query
                ' with the value passed through PrepareSqlValue. If the first cell is 0,
                ' ArgumentException is thrown, so only values the lookup recognises are stored.
                If Not String.IsNullOrEmpty(value) Then
                    Dim db = Me.GetDatabaseManager()
                    If CInt(
                        db.Execute(String.Format(__(392259239), db.PrepareSqlValue(value))).Rows(0)(0)) = 0 Then _
                        Throw New ArgumentException(__(392259175), __(392259080))
                    db = Nothing
                End If

                Me.SetValue(__(392259262), value)
            End Set
        End Property

        <DatabaseField("tc_users.zip")>
        Public Property Zip As String
            Get
                Return Me.GetStringValue(__(392282204))
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException(__(392259130))
                ' Values longer than 14 characters are cut to their first 14 without an error; a
                ' 16-character value keeps characters 1 to 14.
                If value.Length > 14 Then value = value.Substring(0, 14)
                Me.SetValue(__(392282204), value)
            End Set
        End Property

        <DatabaseField("tc_users.home_phone")>
        Public Property HomePhone As String
            Get
                Return Me.GetStringValue(__(392259121))
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException(__(392259038))
                Me.SetValue(__(392259121), value)
            End Set
        End Property

        <DatabaseField("tc_users.mobile_phone")>
        Public Property MobilePhone As String
            Get
                Return Me.GetStringValue(__(392259029))
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException(__(392259008))
                Me.SetValue(__(392259029), value)
            End Set
        End Property

        <DatabaseField("tc_users.email1")>
        Public Property Email1 As String
            Get
                Return Me.GetStringValue(__(392259063))
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException(__(392259048))
                ' Empty addresses are allowed. A non-empty one must pass IsValidEmail, which
                ' matches it case-insensitively against a stored pattern.
                If Not String.IsNullOrEmpty(value) AndAlso Not User.IsValidEmail(value) Then _
                    Throw New ArgumentException(Resources.Objects.[User].Message_EmailNotValid, __(392258975))
                Me.SetValue(__(392259063), value)
            End Set
        End Property

        <DatabaseField("tc_users.email2")>
        Public Property Email2 As String
            Get
                Return Me.GetStringValue(__(392258960))
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException(__(392258949))
                If Not String.IsNullOrEmpty(value) AndAlso Not User.IsValidEmail(value) Then _
                    Throw New ArgumentException(Resources.Objects.[User].Message_EmailNotValid,
                                                __(392259000))
                Me.SetValue(__(392258960), value)
            End Set
        End Property

        Public Property TimeZone As TimeZoneInfo
            Get
                ' Resolved from the stored id on first read and cached. A Nothing value passed to
                ' the setter fails on value.Id.
                If Me._timeZone Is Nothing Then
                    Me._timeZone = Dates.GetTimeZone(Me.GetStringValue(__(392258989)))
                End If
                Return Me._timeZone
            End Get
            Set(value As TimeZoneInfo)
                Me.SetValue(__(392258989), value.Id)
                Me._timeZone = value
            End Set
        End Property

        Public Property TimeZoneId As String
            Get
                If Me._timeZone Is Nothing Then
                    Me._timeZone = Dates.GetTimeZone(Me.GetStringValue(__(392258989)))
                End If
                Return Me._timeZone.Id
            End Get
            Set(value As String)
                ' The stored id is taken from the resolved zone rather than from the input. The
                ' column therefore always holds the Id that Dates.GetTimeZone returned for the
                ' given text.
                Me._timeZone = Dates.GetTimeZone(value)
                Me.SetValue(__(392258989), Me._timeZone.Id)
            End Set
        End Property

#End Region

#Region " Public Methods "

        ''' <summary>
        ''' Checks and validates the Key information before performing any save
        ''' operations
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            ' Called by the id constructor before Find. Rejects ids below 1 and puts the offending
            ' id into the message.
            If Me.UserId < 1 Then Throw New ArgumentOutOfRangeException(String.Format(__(392258908), UserId))
        End Sub

        ''' <summary>
        ''' Validates data fields before saving the data
        ''' </summary>
        Protected Overrides Sub ValidateDataFields()
            'Username should only contain alphanumeric characters. Underscores, and dashes.
            If Not Regex.IsMatch(Me.UserName, __(392258891), RegexOptions.IgnoreCase) Then _
                Throw _
                    New Exception(
                    Resources.Objects.[User].Message_UserNameNotValidFormat(IIf(String.IsNullOrEmpty(Me.UserName),
                                                                                __(392258916),
                                                                                Me.UserName)))
            'Quick fix to verify that a username does not contain invalid file system characters
            If FileSystem.HasInvalidFileSystemCharacters(Me.UserName) Then _
                Throw _
                    New Exception(
                    Resources.Objects.[User].Message_UserNameNotValidFormat(IIf(String.IsNullOrEmpty(Me.UserName),
                                                                                __(392258916),
                                                                                Me.UserName)))
            'Force passwords to be set for users or manually set salts and hashes.
            If Me.GetStringValue(__(392257553)).Equals(String.Empty) And _
               Me.GetStringValue(__(392257702)).Equals(String.Empty) Then _
                Throw _
                    New Exception(Resources.Objects.[User].Message_PasswordRequired)
        End Sub

        ''' <summary>
        ''' User Update before saving the User information
        ''' </summary>
        ''' <remarks>Checks for the existence of the user trying to save, 
        ''' sets the proper Owner.</remarks>
        Protected Overrides Function PreSave() As Boolean
            'Check and verify if the user already exist
            If Me.RowStatus = Objects.RowStatus.NewModified Then
                ' Only new rows are checked for duplicates. An existing row with the same UserId,
                ' or with the same user name, throws before anything is written; the id check runs
                ' first.
                Dim whereList As New WhereList()
                whereList.Add(__(392290164), Me.UserId)
                If GetDatabaseManager().TableSelect(New TableList(__(392265558)), whereList).Rows.Count > 0 Then _
                    Throw _
                        New Exception(Resources.Objects.[User].Message_AlreadyExistsFormat(Me.UserId))

                whereList = New WhereList()
                whereList.Add(__(392265498), Me.UserName)
                If GetDatabaseManager().TableSelect(New TableList(__(392265558)), whereList).Rows.Count > 0 Then _
                    Throw _
                        New Exception(Resources.Objects.[User].Message_AlreadyExistsFormat(Me.UserName))

                ' A new user with no owner, or with role 1, gets its owner assigned.
                ' SetOwnerAutomatically acts only in the web, so elsewhere OwnerId stays as set.
                If Me.OwnerId = 0 Or Me.RoleId = 1 Then SetOwnerAutomatically()
            End If

            ' Moves three query-only columns out of ObjectData into private fields before the row
            ' is written. The save then sees only user-table columns, while RoleName, SubUserCount
            ' and IsSubAdmin keep their values afterwards. The admin flag maps a stored 1 to True;
            ' a missing value counts as -1 and gives False.
            If Me.ObjectData.Columns.Contains(__(392257681)) Then
                Me._roleDisplayName = Me.GetStringValue(__(392257681))
                Me.ObjectData.Columns.Remove(__(392257681))
            End If

            If Me.ObjectData.Columns.Contains(__(392269741)) Then
                Me._isAdmin = Me.GetIntegerValue(__(392269741), -1).Equals(1)
                Me.ObjectData.Columns.Remove(__(392269741))
            End If

            If Me.ObjectData.Columns.Contains(__(392257722)) Then
                Me._subuserCount = Me.GetIntegerValue(__(392257722), 0)
                Me.ObjectData.Columns.Remove(__(392257722))
            End If

            ' Gives every saved user a session-id custom field if it does not have one yet.
            If Me.CustomFields(__(392257658)) Is Nothing Then Me.CustomFields(__(392257658)) = Guid.NewGuid().ToString()

            'Set the returning status of the method
            Return True
        End Function

        ''' <summary>
        ''' This function only executes on the web
        ''' </summary>
        Public Sub SetOwnerAutomatically()
            ' Acts only for new objects in the web. The owner comes from the selected user in the
            ' page when there is one, otherwise from the current user. A role-1 user whose
            ' computed owner is 2 is then re-owned by 1, so an owner of 2 with RoleId 1 ends as
            ' OwnerId 1.
            If Utility.IsWebEnvironment() Then
                'Only set owner if this is a new user.
                If Me.RowStatus = Objects.RowStatus.NewModified Or
                    Me.RowStatus = Objects.RowStatus.New Then

                    Dim selectedUser As User = GetSelectedUser()
                    If selectedUser Is Nothing Then
                        OwnerId = Security.SecurityManager.GetCurrentUserObjectOwner()
                    Else
                        OwnerId = Security.SecurityManager.GetSelectedUserObjectOwner()
                    End If

                    If OwnerId.Equals(2) And RoleId.Equals(1) Then
                        OwnerId = 1
                    End If
                End If
            End If
        End Sub

        Protected Overrides Sub PostSave()
            ' Clears a shared cache entry after every successful save, so cached data reflects the
            ' change.
            Cache.ClearCache(__(392269434))
        End Sub

        ''' <summary>
        ''' Post-Delete user routine. Cleans up orphaned and non-referential data.
        ''' </summary>
        Protected Overrides Sub PostDelete()
            ' Runs three cleanup statements, each built by formatting this UserId into a stored
            ' text, then clears the same cache entry as PostSave.
            GetDatabaseManager().ExecuteNonQuery(String.Format(__(392258841), Me.UserId))
            GetDatabaseManager().ExecuteNonQuery(String.Format(__(392258783), Me.UserId))
            GetDatabaseManager().ExecuteNonQuery(String.Format(__(392258792), Me.UserId))

            Cache.ClearCache(__(392269434))
        End Sub

        ''' <summary>
        ''' Returns back the user type for this specific object
        ''' </summary>
        <DatabaseField("case tc_users.role_id when 1 then 3 else case tc_roles.is_sub_admin_role when 1 then 2 else 1 end end")>
        Public ReadOnly Property UserType As UserType
            Get
                ' Admin means both OwnerId and RoleId are 1. Otherwise IsSubAdmin decides between
                ' SubAdmin and User, which may load the Role.
                If IsAdmin() Then Return Objects.UserType.Admin
                If IsSubAdmin() Then Return Objects.UserType.SubAdmin
                Return Objects.UserType.User
            End Get
        End Property

        Private Function IsSubAdmin() As Boolean
            ' A query column, when present, refreshes the cached flag first. With no role (RoleId
            ' below 1) the answer is False. Otherwise an unknown flag is resolved by loading the
            ' Role with its own security check skipped; a missing role throws a bare Exception.
            ' The flag then becomes whether that role's type is SubAdmin.
            If Me.ObjectData.Columns.Contains(__(392269741)) Then Me._isAdmin = Me.GetIntegerValue(__(392269741), -1).Equals(1)
            If Me.RoleId < 1 Then Return False

            If Me._isAdmin Is Nothing Then
                Dim role As New Role()
                role.SkipSecurityCheck = True
                role.RoleId = Me.RoleId
                If Not role.Find() Then Throw New Exception()

                Me._isAdmin = role.RoleType = Objects.RoleType.SubAdmin
                Return CBool(Me._isAdmin)
            End If

            Return CBool(Me._isAdmin)
        End Function

        Public Function IsTopLevelSubAdmin() As Boolean
            ' True only for sub-admins whose OwnerId is 2. Both sides of And are always evaluated,
            ' so UserType runs even when OwnerId differs.
            Return Me.UserType = Objects.UserType.SubAdmin And Me.OwnerId = 2
        End Function

        Private Function IsAdmin() As Boolean
            Return Me.OwnerId.Equals(1) And Me.RoleId.Equals(1)
        End Function

        Public Function GetParentRoleId() As Integer
            ' An owner of 2 maps to role 1 without a lookup. Any other owner is loaded through the
            ' id constructor, which throws if that owner does not exist.
            If Me.OwnerId.Equals(2) Then Return 1
            Dim owner As New User(Me.OwnerId)
            Return owner.RoleId
        End Function

        ''' <summary>
        ''' Prepares the object before it is looked up in the database
        ''' </summary>
        ''' <returns>Always true</returns>
        Protected Overrides Function PreFind() As Boolean
            ' clear the IsAdmin value so it can be pulled from the datasource
            Me._isAdmin = Nothing
            Return True
        End Function

        ''' <summary>
        ''' This function will retreive the users for specific roleIds
        ''' </summary>
        ''' <param name="roleIds">Array of roleIds for which we need the users</param>
        ''' <returns>Object list of users belonging to roleIds</returns>
        Public Shared Function GetUsersByRole(ParamArray roleIds() As Integer) As ObjectList
            ' In the web, unless the global skip flag is set, each role is loaded and its owner
            ' must be in the current user's hierarchy; the first failure throws. One IN query then
            ' returns users of all listed roles together.
            For Each roleId As Integer In roleIds
                If Utility.IsWebEnvironment() And GlobalSkipSecurityCheck = False Then
                    If SecurityManager.CheckObjectHierarchyForCurrentUser(New Role(roleId).OwnerId) = False Then _
                        Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                End If
            Next

            Dim user As New User()

            Dim whereList As New WhereList
            whereList.Add("tc_users.role_id", ColumnOperator.In, roleIds)
            Return user.GetObjectList(whereList)
        End Function

        ''' <summary>
        ''' this function would return the sub-admins under this current user
        ''' </summary>
        ''' <returns>Objectlist of the sub-admin users underneath the user</returns>
        Public Function GetSubAdmins() As ObjectList
            ' Lists this user's direct users with a sub-admin role, non-recursively, through the
            ' search-based GetAllUsers with an empty search. The hierarchy check in that method
            ' applies to this UserId.
            Return GetAllUsers(String.Empty, Me.UserId, Objects.UserType.SubAdmin, False)
        End Function

        ''' <summary>
        ''' This function would return the subusers under this current user
        ''' </summary>
        ''' <returns>Objectlist of the subusers underneath the user</returns>
        Public Function GetSubUsers() As ObjectList
            ' Same path with the User type filter: users who are not subusers and whose owner is
            ' not 1.
            Return GetAllUsers(String.Empty, Me.UserId, Objects.UserType.User, False)
        End Function

        Public Shared Function GetAllUsers(ByVal ownerId As Integer, ByVal recursive As Boolean) As ObjectList
            ' Passing Nothing for the UserType argument gives the enum's zero value, so a type
            ' filter is added only if some UserType member equals zero.
            Return GetAllUsers(String.Empty, ownerId, Nothing, recursive)
        End Function

        Public Shared Function GetAllUsers(ByVal search As String, ByVal ownerId As Integer, ByVal recursive As Boolean) _
            As ObjectList
            Return GetAllUsers(search, ownerId, Nothing, recursive)
        End Function

        ''' <summary>
        ''' This function would return the current user's child users.
        ''' </summary>
        Public Shared Function GetMyUsers() As ObjectList
            Return GetMyUsers(String.Empty, False)
        End Function

        ''' <summary>
        ''' This function would return the current user's child users.
        ''' </summary>
        Public Shared Function ApiGetMyUsers() As ObjectList
            ' Delegates to the current session user's ApiGetUsers.
            Return GetCurrentUser().ApiGetUsers(Nothing)
        End Function

        ''' <summary>
        ''' This function would return the current user's child users.
        ''' </summary>
        Public Shared Function ApiGetMyUsers(ByVal queryInfo As ApiQueryInfo) As ObjectList
            Return GetCurrentUser().ApiGetUsers(queryInfo)
        End Function

        ''' <summary>
        ''' This function will return all child users of the instanced user.
        ''' </summary>
        Public Function ApiGetUsers() As ObjectList
            Return ApiGetUsers(Nothing)
        End Function

        ''' <summary>
        ''' This function will return all child users of the instanced user.
        ''' </summary>
        Public Function ApiGetUsers(ByVal queryInfo As ApiQueryInfo) As ObjectList
            ' Converts the API query into a CustomQueryInfo and lists the users under this user's
            ' object owner, as given by SecurityManager. The call is non-recursive and has no
            ' user-type filter.
            Return _
                GetAllUsers(DatabaseManager.ApiToCustomQueryInfo(queryInfo, __(392258739), __(392295211)),
                            SecurityManager.GetUserObjectOwner(Me.UserId), False)
        End Function

        Public Shared Function GetMyUsers(ByVal search As String) As ObjectList
            ' Web only; outside a request this throws NotSupportedException.
            If Not Utility.IsWebEnvironment() Then Throw New NotSupportedException(__(392269621))
            Return GetMyUsers(search, False)
        End Function

        Public Shared Function GetStats() As UserStats
            Dim userStats As New UserStats()

            ' Uses the non-recursive list of the current user's users. Each counter is a separate
            ' pass over the same array. The role tally is keyed on RoleName, so for roles A, A and
            ' B it ends with A = 2 and B = 1.
            Dim users() = GetMyUsers().ToArray()

            userStats.TotalUsers = users.Length
            userStats.ActiveUsers = users.Where(Function(usr) DirectCast(usr, User).Status = UserStatus.Active).Count()
            userStats.SuspendedUsers = users.Where(Function(usr) DirectCast(usr, User).Status = UserStatus.Suspended).Count()
            For Each usr As User In users
                If Not userStats.UsersByRole.ContainsKey(usr.RoleName) Then userStats.UsersByRole.Add(usr.RoleName, 1) Else userStats.UsersByRole(usr.RoleName) += 1
            Next

            Return userStats
        End Function

        ''' <summary>
        ''' Returns a list of users for the current user. If current user is an admin
        ''' then all users in the system are returned. If the current user is a 
        ''' subadmin then all users who belong to the subadmin are returned.
        ''' </summary>
        Public Shared Function GetMyUsers(ByVal recursive As Boolean) As ObjectList
            Return GetMyUsers(String.Empty, recursive)
        End Function

        ''' <summary>
        ''' Returns a list of users for the current user. If current user is an admin
        ''' then all users in the system are returned. If the current user is a 
        ''' subadmin then all users who belong to the subadmin are returned.
        ''' </summary>
        Public Shared Function GetMyUsers(ByVal queryInfo As CustomQueryInfo, ByVal recursive As Boolean) As ObjectList
            ' Web only. Sub-admins also need the SubAdminViewMyUsers permission unless the global
            ' skip flag is on. queryInfo must not be Nothing, and its WhereGroups are changed in
            ' place, so each call appends new groups to the caller's object.
            If Not Utility.IsWebEnvironment() Then Throw New NotSupportedException(__(392269621))

            If Session.GetCurrentUser().UserType = Objects.UserType.SubAdmin Then
                If GlobalSkipSecurityCheck = False AndAlso Not SecurityManager.CurrentUserHasPermission(StandardPermission.SubAdminViewMyUsers) Then _
                    Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
            End If

            Dim objReturn As ObjectList
            Dim user As New User()

            If queryInfo.WhereGroups Is Nothing Then
                queryInfo.WhereGroups = New WhereGroups()
            End If

            ' Branches are tried in order. An admin with recursive gets every user whose role is
            ' not an admin role. A recursive sub-admin whose object owner is 2 also limits owners
            ' to at most 2. A recursive sub-admin with any other owner falls through to the plain
            ' sub-admin branch below.
            If recursive AndAlso Session.GetCurrentUser().UserType = Objects.UserType.Admin Then
                'Admin users and recursive: get all users who do not have an admin role.
                queryInfo.WhereGroups.Add(New WhereGroup(New WhereList("tc_roles.is_admin_role", ColumnOperator.Equal, 0)))
                objReturn = user.GetObjectList(queryInfo)

            ElseIf recursive AndAlso (SecurityManager.GetCurrentUserObjectOwner() = 2 And Session.GetCurrentUser().UserType = Objects.UserType.SubAdmin) Then
                'Top sub-admin users and recursive
                queryInfo.WhereGroups.Add(New WhereGroup(New WhereList("tc_roles.is_admin_role", ColumnOperator.Equal, 0)))
                queryInfo.WhereGroups.Add(New WhereGroup(New WhereList("tc_users.owner_id", ColumnOperator.LowerOrEqualTo, 2)))

                objReturn = user.GetObjectList(queryInfo)
            ElseIf Session.GetCurrentUser().UserType = Objects.UserType.Admin Then
                'Admin users: get all users who are not admins (sysadmin and system).
                queryInfo.WhereGroups.Add(New WhereGroup(New WhereList("tc_roles.is_admin_role", ColumnOperator.Equal, 0)))
                ' Non-recursive admins see non-admin-role users whose owner id is at least the
                ' current user's object owner.
                queryInfo.WhereGroups.Add(New WhereGroup(New WhereList("tc_users.owner_id", ColumnOperator.GreaterOrEqualTo, SecurityManager.GetCurrentUserObjectOwner())))

                objReturn = user.GetObjectList(queryInfo)
            ElseIf Session.GetCurrentUser().UserType = Objects.UserType.SubAdmin Then
                'Get all users owned by the subadmin that are not sub users.
                queryInfo.WhereGroups.Add(New WhereGroup(New WhereList("tc_users.subuser_owner_id", ColumnOperator.Equal, 0)))
                ' Sub-admins see users they own through their object owner that are not subusers
                ' and do not hold an admin role.
                queryInfo.WhereGroups.Add(New WhereGroup(New WhereList("tc_users.owner_id", ColumnOperator.Equal, SecurityManager.GetCurrentUserObjectOwner())))
                queryInfo.WhereGroups.Add(New WhereGroup(New WhereList("tc_roles.is_admin_role", ColumnOperator.Equal, 0)))

                objReturn = user.GetObjectList(queryInfo)
            ElseIf Session.GetCurrentUser().UserType = Objects.UserType.User AndAlso SecurityManager.CurrentUserHasPermission(StandardPermission.CreateOwnUsers) Then
                'If a current user can create other users
                queryInfo.WhereGroups.Add(New WhereGroup(New WhereList("tc_users.owner_id", ColumnOperator.Equal, SecurityManager.GetCurrentUserObjectOwner)))
                ' Plain users with CreateOwnUsers see non-admin-role users owned by their object
                ' owner.
                queryInfo.WhereGroups.Add(New WhereGroup(New WhereList("tc_roles.is_admin_role", ColumnOperator.Equal, 0)))
                objReturn = user.GetObjectList(queryInfo)
            Else
                queryInfo.WhereGroups.Add(New WhereGroup(New WhereList("tc_roles.is_admin_role", ColumnOperator.Equal, Session.GetCurrentUser().UserId)))
                objReturn = user.GetObjectList(queryInfo)
            End If

            Return objReturn
        End Function

        ''' <summary>
        ''' Returns a list of users for the current user. If current user is an admin
        ''' then all users in the system are returned. If the current user is a 
        ''' subadmin then all users who belong to the subadmin are returned.
        ''' </summary>
        Public Shared Function GetMyUsers(ByVal search As String, ByVal recursive As Boolean) As ObjectList
            ' Web only. In the recursive branch the search text is not applied.
            If Not Utility.IsWebEnvironment() Then Throw New NotSupportedException(__(392269621))
            If recursive = True Then
                ' When the current object owner is 2, every user whose role is not an admin role
                ' is returned in one query.
                If SecurityManager.GetCurrentUserObjectOwner = 2 Then
                    Dim user As New User()

                    Dim whereList As New WhereList

                    whereList.Add("tc_roles.is_admin_role", ColumnOperator.Equal, 0)

                    Return user.GetObjectList(whereList)
                End If

                ' Otherwise the non-recursive list is taken, and for each entry of type User that
                ' user's whole subtree is fetched with GetAllUsers(userId, True). The result lists
                ' the direct users first, then all subtree users, and is sorted on one key through
                ' Arrays.SortArray.
                Dim users As ObjectList = User.GetMyUsers()
                Dim tmpUsers As New ObjectList
                Dim userList As New ObjectList

                If users Is Nothing Then Return Nothing

                For Each user As User In users
                    If user.UserType = Objects.UserType.User Then
                        Dim user1 As ObjectList = GetAllUsers(user.UserId, recursive)
                        If Not user1 Is Nothing Then
                            For Each user1a As User In user1
                                tmpUsers.Add(user1a)
                            Next
                        End If
                    End If
                Next

                If Not users Is Nothing Then
                    For Each user As User In users
                        userList.Add(user)
                    Next
                End If
                If Not tmpUsers Is Nothing Then
                    For Each user As User In tmpUsers
                        userList.Add(user)
                    Next
                End If

                If userList IsNot Nothing Then userList.Sort(Arrays.SortArray(__(392277161)))

                Return userList
            Else
                If Utility.IsWebEnvironment() Then
                    If Not Session.IsAuthenticated Then _
                        Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)

                    Dim userType As UserType = Nothing
                    ' The non-recursive branch requires an authenticated session. Admins get no
                    ' type filter. Sub-admins need SubAdminViewMyUsers and see only the User type.
                    ' Plain users need at least one of three create permissions and get no type
                    ' filter. The global skip flag bypasses the permission checks but not
                    ' authentication.
                    Select Case Session.GetCurrentUser().UserType
                        Case Objects.UserType.Admin : userType = Nothing
                        Case Objects.UserType.SubAdmin
                            If GlobalSkipSecurityCheck = False AndAlso
                               Not SecurityManager.CurrentUserHasPermission(StandardPermission.SubAdminViewMyUsers) Then _
                                Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)

                            userType = Objects.UserType.User

                        Case Objects.UserType.User
                            If GlobalSkipSecurityCheck = False AndAlso
                               Not SecurityManager.CurrentUserHasPermission(StandardPermission.CreateOwnUsers) AndAlso
                               Not SecurityManager.CurrentUserHasPermission(StandardPermission.CreateSubAdmins) AndAlso
                               Not SecurityManager.CurrentUserHasPermission(StandardPermission.CreateSubUsers) Then _
                                Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)

                            userType = Nothing
                    End Select

                    Return _
                        GetAllUsers(search, SecurityManager.GetCurrentUserObjectOwner(),
                                    userType, False)
                End If

                Return Nothing
            End If
        End Function

        Private Shared Function GetAllUsers(ByVal queryInfo As CustomQueryInfo, ByVal ownerId As Integer,
                                            ByVal userType As UserType, ByVal recursive As Boolean) As ObjectList
            ' In the web, the owner must lie in the current user's hierarchy. When debugging is
            ' enabled, the owner id is added to the denial message.
            If Utility.IsWebEnvironment() AndAlso Not SecurityManager.CheckObjectHierarchyForCurrentUser(ownerId) Then _
                Throw _
                    New Security.SecurityException(
                    Resources.GlobalMessages.Message_AccessDenied &
                    CType(IIf(Utility.IsDebugEnabled(), String.Format(__(392258586), ownerId), String.Empty),
                          String))

            Dim user As New User()
            Dim users As ObjectList
            ' Recursive with owner 2 returns every user with an empty filter, ignoring queryInfo
            ' and userType.
            If (recursive And ownerId = 2) Then
                'Force admin to get all users regardless.
                users = user.GetObjectList(New WhereList())
            Else
                'All other situations require a users table dataTable
                Dim whereGroups As WhereGroups
                Dim whereList As New WhereList()
                ' Recursive calls exclude admin-role users. The type filter then narrows further:
                ' Admin means owner 1, SubAdmin means a sub-admin role, and User means not a
                ' subuser and an owner other than 1.
                If recursive Then
                    whereList.Add("tc_roles.is_admin_role", ColumnOperator.Equal, 0)
                End If

                Select Case userType
                    Case Objects.UserType.Admin
                        whereList.Add("tc_users.owner_id", ColumnOperator.Equal, 1)
                    Case Objects.UserType.SubAdmin
                        whereList.Add("tc_roles.is_sub_admin_role", ColumnOperator.Equal, 1)
                    Case Objects.UserType.User
                        whereList.Add("tc_users.subuser_owner_id", ColumnOperator.Equal, 0)
                        whereList.Add("tc_users.owner_id", ColumnOperator.Different, 1)
                End Select

                ' The caller's groups and this method's list are combined with And, with the
                ' caller's groups first.
                whereGroups = New WhereGroups()
                whereGroups.Operator = WhereOperator.And
                If queryInfo IsNot Nothing AndAlso queryInfo.WhereGroups IsNot Nothing Then
                    For Each whereGroup As WhereGroup In queryInfo.WhereGroups
                        whereGroups.Add(whereGroup)
                    Next
                End If
                whereGroups.Add(New WhereGroup(whereList))

                Dim tmpUsers As New ObjectList
                ' GetChildRecords adds the ownership conditions and, when recursive, the rows of
                ' deeper levels.
                Dim userTable As Data.DataTable = user.GetChildRecords(whereGroups, ownerId, recursive)

                If userTable IsNot Nothing Then
                    ' Each row becomes a User that shares the one DataTable and points at its row
                    ' through RowId; for three rows the objects get RowId 0, 1 and 2. Marking them
                    ' NotModified means the guarded setters treat them as loaded.
                    For i As Integer = 0 To userTable.Rows.Count() - 1

                        Dim userObj As New User()
                        userObj.RowStatus = Objects.RowStatus.NotModified
                        userObj.RowId = i
                        userObj.ObjectData = userTable
                        tmpUsers.Add(userObj)
                    Next
                End If

                users = tmpUsers
            End If

            Return users
        End Function

        Private Shared Function GetAllUsers(ByVal queryInfo As CustomQueryInfo, ByVal ownerId As Integer,
                                            ByVal recursive As Boolean) As ObjectList
            ' Same as the overload above, without the user-type filter; ApiGetUsers reaches this
            ' one.
            If Utility.IsWebEnvironment() AndAlso Not SecurityManager.CheckObjectHierarchyForCurrentUser(ownerId) Then _
                Throw _
                    New Security.SecurityException(
                    Resources.GlobalMessages.Message_AccessDenied &
                    CType(IIf(Utility.IsDebugEnabled(), String.Format(__(392258586), ownerId), String.Empty),
                          String))

            Dim user As New User()
            Dim users As ObjectList
            If (recursive And ownerId = 2) Then
                'Force admin to get all users regardless.
                users = user.GetObjectList(New WhereList())
            Else
                'All other situations require a users table dataTable
                Dim whereList As New WhereList()
                If recursive Then
                    whereList.Add("tc_roles.is_admin_role", ColumnOperator.Equal, 0)
                End If

                Dim whereGroups As WhereGroups
                whereGroups = New WhereGroups()
                whereGroups.Operator = WhereOperator.And
                If queryInfo IsNot Nothing AndAlso queryInfo.WhereGroups IsNot Nothing Then
                    For Each whereGroup As WhereGroup In queryInfo.WhereGroups
                        whereGroups.Add(whereGroup)
                    Next
                End If
                whereGroups.Add(New WhereGroup(whereList))

                Dim tmpUsers As New ObjectList
                Dim userTable As Data.DataTable = user.GetChildRecords(whereGroups, ownerId, recursive)

                If userTable IsNot Nothing Then
                    For i As Integer = 0 To userTable.Rows.Count() - 1

                        Dim userObj As New User()
                        userObj.RowStatus = Objects.RowStatus.NotModified
                        userObj.RowId = i
                        userObj.ObjectData = userTable
                        tmpUsers.Add(userObj)
                    Next
                End If

                users = tmpUsers
            End If

            Return users
        End Function

        Private Shared Function GetAllUsers(ByVal search As String, ByVal ownerId As Integer, ByVal userType As UserType,
                                            ByVal recursive As Boolean) As ObjectList
            If Utility.IsWebEnvironment() AndAlso Not SecurityManager.CheckObjectHierarchyForCurrentUser(ownerId) Then _
                Throw _
                    New Security.SecurityException(
                    Resources.GlobalMessages.Message_AccessDenied &
                    CType(IIf(Utility.IsDebugEnabled(), String.Format(__(392258586), ownerId), String.Empty),
                          String))

            Dim user As New User()
            Dim users As ObjectList

            If recursive And ownerId = 2 Then
                users = user.GetObjectList(New WhereList)
            Else
                Dim whereList As New WhereList
                If recursive Then
                    whereList.Add("tc_roles.is_admin_role", ColumnOperator.Equal, 0)
                End If
                Select Case userType
                    Case Objects.UserType.Admin
                        whereList.Add("tc_users.owner_id", ColumnOperator.Equal, 1)
                    Case Objects.UserType.SubAdmin
                        whereList.Add("tc_roles.is_sub_admin_role", ColumnOperator.Equal, 1)
                    Case Objects.UserType.User
                        whereList.Add("tc_users.subuser_owner_id", ColumnOperator.Equal, 0)
                        whereList.Add("tc_users.owner_id", ColumnOperator.Different, 1)
                End Select

                ' A search that starts or ends with a fixed marker string is used as the Like
                ' pattern unchanged. Any other search is wrapped by a format string first. An
                ' empty search adds no condition.
                If Not String.IsNullOrEmpty(search) Then
                    If search.EndsWith(__(392271607)) Or search.StartsWith(__(392271607)) Then
                        whereList.Add(__(392265589), ColumnOperator.Like, search)
                    Else
                        whereList.Add(__(392265589), ColumnOperator.Like,
                                      String.Format(__(392271501), search))
                    End If
                End If

                Dim tmpUsers As New ObjectList
                ' Unlike the CustomQueryInfo overloads, only this method's own conditions are
                ' passed, in a single group.
                Dim userTable As Data.DataTable = user.GetChildRecords(New WhereGroups(New WhereGroup(whereList)), ownerId, recursive)

                If userTable IsNot Nothing Then
                    For i As Integer = 0 To userTable.Rows.Count() - 1
                        Dim userObj As New User()
                        userObj.RowStatus = Objects.RowStatus.NotModified
                        userObj.RowId = i
                        userObj.ObjectData = userTable
                        tmpUsers.Add(userObj)
                    Next
                End If

                users = tmpUsers
            End If

            Return users
        End Function

        Public Overrides Function CanDelete() As Boolean
            ' For a subuser in the web, admins and sub-admins defer to the base check; anyone else
            ' may delete it only if they are its owner. The owner is loaded with checks off, so it
            ' must exist. An owner with UserId 5 deleting a subuser whose SubUserOwnerId is 5 gets
            ' True at once, skipping the base check and the self-delete rule.
            If Utility.IsWebEnvironment() Then
                If IsSubUser Then
                    If Session.GetCurrentUser().UserType = Objects.UserType.Admin _
                        Or Session.GetCurrentUser().UserType = Objects.UserType.SubAdmin Then
                        Return MyBase.CanDelete()
                    Else
                        Dim checkOwnerPermissions As Boolean = GlobalSkipSecurityCheck
                        Try
                            GlobalSkipSecurityCheck = True
                            Dim owner As New User(SubUserOwnerId)
                            If SubUserOwnerId = Session.GetCurrentUser().UserId Then Return True
                        Finally
                            GlobalSkipSecurityCheck = checkOwnerPermissions
                        End Try
                    End If
                End If
            End If

            ' All other cases need the base permission. In the web, a user trying to delete their
            ' own account gets an exception rather than False.
            If Not MyBase.CanDelete() Then Return False

            If Utility.IsWebEnvironment() Then
                'Do not allow web environment users to delete themselves.
                Dim currentUser As User = Session.GetCurrentUser()
                If currentUser.UserId.Equals(Me.UserId) Then _
                    Throw New Exception(Resources.Objects.[User].Message_CantDeleteSelf)
            End If

            Return True
        End Function

        Public Overrides Function CanRead() As Boolean
            ' Same subuser rule as CanDelete but without the web-environment test, so it reads the
            ' session user whenever the object is a subuser. In the web, sub-admin objects are
            ' hidden from other sub-admins.
            If Me.IsSubUser Then
                If Session.GetCurrentUser().UserType = Objects.UserType.Admin _
                    Or Session.GetCurrentUser().UserType = Objects.UserType.SubAdmin Then
                    Return MyBase.CanRead()
                Else
                    Dim checkOwnerPermissions As Boolean = GlobalSkipSecurityCheck
                    Try
                        GlobalSkipSecurityCheck = True
                        Dim owner As New User(SubUserOwnerId)
                        If SubUserOwnerId = Session.GetCurrentUser().UserId Then Return True
                    Finally
                        GlobalSkipSecurityCheck = checkOwnerPermissions
                    End Try
                End If
            ElseIf Me.IsSubAdmin() Then
                'Sub admins cannot read other sub admins.
                If Utility.IsWebEnvironment() Then _
                    If GetCurrentUser().UserType = Objects.UserType.SubAdmin Then _
                        Return False
            End If

            Return MyBase.CanRead()
        End Function

        Public Overrides Function CanSave() As Boolean
            ' The subuser rule applies only to authenticated web sessions; in all other cases the
            ' base check decides.
            If IsSubUser Then
                If Utility.IsWebEnvironment() AndAlso Session.IsAuthenticated Then
                    If Session.GetCurrentUser().UserType = Objects.UserType.Admin _
                        Or Session.GetCurrentUser().UserType = Objects.UserType.SubAdmin Then
                        Return MyBase.CanSave()
                    Else
                        Dim checkOwnerPermissions As Boolean = GlobalSkipSecurityCheck
                        Try
                            GlobalSkipSecurityCheck = True
                            Dim owner As New User(SubUserOwnerId)
                            If SubUserOwnerId = Session.GetCurrentUser().UserId Then Return True
                        Finally
                            GlobalSkipSecurityCheck = checkOwnerPermissions
                        End Try
                    End If
                End If
            End If
            Return MyBase.CanSave()
        End Function

        Public Function Suspend(ByVal recursive As Boolean, ByVal suspendServices As Boolean) As Boolean
            ' In the web, the target's owner must be in the caller's hierarchy, and sub-admins
            ' also need SubAdminEnableSuspendMyUsers. The current status is kept in a custom field
            ' so Enable can restore it. The user is then saved as Suspended before modules are
            ' told.
            If Utility.IsWebEnvironment() Then
                'Checking the security
                If Not SecurityManager.CheckObjectHierarchyForCurrentUser(OwnerId) Then _
                    Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                If Session.GetCurrentUser().UserType = Objects.UserType.SubAdmin Then
                    'checking permissions to suspend services for this user
                    If Not SecurityManager.CurrentUserHasPermission(StandardPermission.SubAdminEnableSuspendMyUsers) Then
                        Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                    End If
                End If
            End If

            'Preserving the user's status before they were suspended.

            Dim previousStatus As Integer = Me.Status
            CustomFields(__(392263017)) = previousStatus

            Me.Status = UserStatus.Suspended
            Me.Save()

            'Suspending user services
            ExecuteModuleCommand(__(392277771), New Object() {recursive, suspendServices})

            'Suspending child users
            If recursive Then
                ' Recursion walks one level at a time. Each direct user is fetched non-recursively
                ' and suspended with the same flags, and that call handles its own children.
                Dim usersList = User.GetAllUsers(Me.UserId, False)
                For Each usr As User In usersList
                    usr.Suspend(recursive, suspendServices)
                Next
            End If

            Return True
        End Function

        Public Function Enable(ByVal recursive As Boolean, ByVal enableServices As Boolean) As Boolean
            If Utility.IsWebEnvironment Then
                'Checking the security
                If Not SecurityManager.CheckObjectHierarchyForCurrentUser(OwnerId) Then _
                    Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                If Session.GetCurrentUser.UserType() = Objects.UserType.SubAdmin Then
                    'checking permissions to enable services for this user
                    If Not SecurityManager.CurrentUserHasPermission(StandardPermission.SubAdminEnableSuspendMyUsers) Then _
                        Throw New Security.SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                End If
            End If

            'extracting the user's previous status
            Dim previousStatus As UserStatus = UserStatus.Active
            ' The status kept by Suspend is restored if present; otherwise the user becomes
            ' Active. The kept field is cleared before saving, so a second Enable with no Suspend
            ' in between also yields Active.
            If CustomFields(__(392263017)) IsNot Nothing Then _
                previousStatus =
                    CType([Enum].Parse(GetType(UserStatus), CustomFields(__(392263017)).ToString),
                          UserStatus)


            'Restoring the user status
            Me.Status = previousStatus
            CustomFields(__(392263017)) = Nothing
            Me.Save()

            'Restoring user services
            ExecuteModuleCommand(__(392277821), New Object() {recursive, enableServices})

            'Restoring child users
            If recursive Then

                ' Children are re-enabled one level at a time, and each restores its own kept
                ' status.
                Dim usersList = User.GetAllUsers(Me.UserId, False)
                For Each usr As User In usersList
                    usr.Enable(recursive, enableServices)
                Next
            End If

            Return True
        End Function

        ''' <summary>
        ''' This function returns the services related to the user
        ''' </summary>
        Public Function GetServices() As UserServiceInfo()
            Dim services As New List(Of UserServiceInfo)
            ' Asks every module for its services. Only responses with ReturnStatus OK and
            ' non-Nothing data are merged, so the result is an empty array when no module answers.
            For Each res As CommandResponse In ExecuteModuleCommand(__(392277805), New Object() {})
                If res.ReturnStatus = ReturnStatus.OK Then
                    Dim tmp = CType(res.ReturnData, UserServiceInfo())
                    If tmp Is Nothing = False Then
                        For Each service As UserServiceInfo In tmp
                            services.Add(service)
                        Next
                    End If
                End If
            Next

            Return services.ToArray()
        End Function

        ''' <summary>
        ''' Sets the user's password to the specified value
        ''' </summary>
        ''' <param name="password">Password to set the user to</param>
        ''' <returns>True if successfull</returns>
        Public Function SetPassword(ByVal password As String) As Boolean
            Dim bResult As Boolean = False
            'This function will call the SetPassword plugin command as well, thus we dont want any actions of UpdateModifiedBy
            'to get the other modules plugin commands executed. Thus temporarily turning that off when this function runs
            Dim bIsModifiedBy As Boolean = UpdateModifiedBy
            ' UpdateModifiedBy is off during the save and restored afterwards. The Password setter
            ' runs first, so rule failures throw before anything is saved. The module command runs
            ' only after a successful save.
            UpdateModifiedBy = False
            Me.Password = password
            ValidateAllFields()
            bResult = Me.Save()
            UpdateModifiedBy = bIsModifiedBy

            If bResult Then ExecuteModuleCommand(__(392258229), New Object() {})

            Return bResult
        End Function

        ''' <summary>
        ''' Compares the string provided with the password of the user
        ''' </summary>
        ''' <param name="password">Password to compare with the user's</param>
        ''' <returns>True if successfull</returns>
        Public Function ComparePassword(ByVal password As String) As Boolean
            Dim strHashedPassword As String
            Dim origHashedPassword As String
            Dim bResult As Boolean

            ' The candidate is hashed with the stored salt exactly as the Password setter builds
            ' the stored hash.
            strHashedPassword = Hash.GetHashString(Algorithm.SHA512, password + Me.GetStringValue(__(392257637)))
            origHashedPassword = Me.GetStringValue(__(392257553))

            If Utility.IsWebEnvironment() AndAlso
                Not String.IsNullOrEmpty(Utility.AppSettings(__(392258605))) Then

                ' In the web, when the app setting is present and true, matching hashes return
                ' True at once.
                If CBool(Utility.AppSettings(__(392258605))) AndAlso origHashedPassword.Equals(strHashedPassword) Then _
                    Return True
            End If

            ' If either the stored hash or the stored salt is empty, the candidate is compared in
            ' plain text with the Password getter's value; otherwise the hashes decide. For
            ' example, a user with only a decryptable copy of "x" matches "x".
            If String.IsNullOrEmpty(origHashedPassword) Or String.IsNullOrEmpty(Me.GetStringValue(__(392257637))) Then
                bResult = password.Equals(Me.Password)
            Else
                bResult = (strHashedPassword = origHashedPassword)
            End If

            Return bResult
        End Function

        ''' <summary>
        ''' Clear the decryptable password from the database
        ''' </summary>
        Public Sub ClearDecrytablePassword()
            ' Writes the single column at once rather than waiting for Save.
            Me.SaveSingleColumn(__(392257702), String.Empty)
        End Sub

        ''' <summary>
        ''' Generate a random password based on the password rules for this user
        ''' and set the user's password to this random value
        ''' </summary>
        ''' <returns>True if successfull, False if not</returns>
        Public Function ResetPassword() As Boolean
            Dim sec As New SecurityConfig
            Dim bResult As Boolean = False
            Dim strPassword, strSalt As String
            'This function will call the ResetPassword plugin command as well, thus we dont want any actions of UpdateModifiedBy
            'to get the other modules plugin commands executed. Thus temporarily turning that off when this function runs
            Dim bIsModifiedBy As Boolean = UpdateModifiedBy
            UpdateModifiedBy = False

            ' Starts from random text of at least six characters, or MinPasswordLength if that is
            ' larger. Rules apply by type: users, and sub-admins with owners other than 2, follow
            ' EnforcePasswordRulesUsers; admins, and sub-admins owned by 2, follow
            ' EnforcePasswordRulesAdmins.
            strPassword = Random.RandomString(Math.Max(sec.MinPasswordLength, 6), True, True)
            If (Me.UserType = Objects.UserType.User And sec.EnforcePasswordRulesUsers) Or
                (Me.UserType = Objects.UserType.SubAdmin And Me.OwnerId <> 2 And sec.EnforcePasswordRulesUsers) Or
                (Me.UserType = Objects.UserType.Admin And sec.EnforcePasswordRulesAdmins) Or
                (Me.UserType = Objects.UserType.SubAdmin And Me.OwnerId = 2 And sec.EnforcePasswordRulesAdmins) Then
                ' Builds the required digit, uppercase and non-alphanumeric parts, tops up to
                ' MinPasswordLength, shuffles, then pads to six. If the three parts give 4
                ' characters and MinPasswordLength is 8, four filler characters are added before
                ' the shuffle. Padding added after the shuffle always goes at the end.
                If sec.NonAlphaNumericCharacters + sec.NumericCharacters +
                    sec.UpperCaseCharacters > 0 Then

                    'Generating the password
                    strPassword = String.Empty

                    'Add the numbers
                    If sec.NumericCharacters > 0 _
                        Then strPassword += Random.RandomNumber(sec.NumericCharacters)

                    'Add the uppercase characters
                    If sec.UpperCaseCharacters > 0 _
                        Then strPassword += Random.RandomString(sec.UpperCaseCharacters, False, False).ToUpper()

                    'Add the nonalphanumeric characters
                    If sec.NonAlphaNumericCharacters > 0 _
                        Then strPassword += Random.RandomNonAlphaNumericCharacters(sec.NonAlphaNumericCharacters).ToUpper()

                    'See if we have more work to do filling in the remaining characters if the popluations above are not high enough in number to ensure
                    'the minimum password lenght is met.
                    If sec.MinPasswordLength > strPassword.Length _
                        Then strPassword +=
                                 Random.RandomString(sec.MinPasswordLength - strPassword.Length, False, False)

                    'Randomize the generated string
                    strPassword = Random.RandomizeString(strPassword)

                    'Minimum length for passwords
                    If strPassword.Length < 6 Then strPassword += Random.RandomString(6 - strPassword.Length, True, True)
                End If
            End If

            'Update our session id so our logged in users get logged out
            CustomFields(__(392257658)) = Guid.NewGuid().ToString()
            'Clear the replaypreventionproperty
            CustomFields(__(392260558)) = System.DateTime.Now.AddDays(-1).ToUniversalTime

            ' The value is written directly instead of through the Password setter, so
            ' CheckPasswordRules and the custom pattern are not applied. Decryptable passwords are
            ' blanked whenever they are disabled, with no exception for new rows.
            If sec.DisableDecryptablePasswords Then
                Me.SetValue(__(392257702), String.Empty)
            Else
                Me.SetValue(__(392257702), Encryption.EncryptString128Bit(strPassword))
            End If
            strSalt = Random.RandomString(16, True, True)
            Me.SetValue(__(392257637), strSalt)
            Me.SetValue(__(392257553), Hash.GetHashString(Algorithm.SHA512, strPassword + strSalt))

            ValidateAllFields()
            ' Saved with UpdateModifiedBy off, and the same module command as SetPassword runs on
            ' success. The plain text is kept in memory afterwards whether or not the save
            ' succeeded, so Password returns it on this instance.
            bResult = Me.Save()
            UpdateModifiedBy = bIsModifiedBy

            If bResult Then ExecuteModuleCommand(__(392258229), New Object() {})

            Me._temporaryPassword = strPassword

            Return bResult
        End Function

        ''' <summary>
        ''' Sets the IP and the Date/Time of the user's last login
        ''' </summary>
        ''' <param name="lastLoginIP">IPAddress to set a LastLogin</param>
        ''' <param name="lastLogin">The Time of user's last login (Should be in UTC time)</param>
        ''' <returns> True if Successful else False.</returns>
        Public Function SetLastLogin(ByVal lastLoginIP As String, ByVal lastLogin As DateTime) As Boolean
            ' Nothing is rejected. Local times are converted to UTC; values of kind Unspecified
            ' are stored as given.
            If lastLoginIP Is Nothing Then Throw New ArgumentNullException(__(392260594))
            'Converting the date to utc
            If lastLogin.Kind = DateTimeKind.Local _
                Then lastLogin = lastLogin.ToUniversalTime()

            Dim bResult As Boolean = False

            ' Background updates are turned on only when a request is active and a file exists at
            ' a mapped path. Finally always turns them off again.
            If System.Web.HttpContext.Current IsNot Nothing AndAlso
               System.IO.File.Exists(System.Web.HttpContext.Current.Server.MapPath(__(392292388))) Then
                Me.GetDatabaseManager().EnableBackGroundUpdates = True
            End If

            Try
                ' With AndAlso, the IP is saved only if the time was saved. The module command
                ' runs only in the web and only after both saves succeed.
                bResult = (SaveSingleColumn(__(392257891), lastLogin) AndAlso
                           SaveSingleColumn(__(392278191), lastLoginIP))
                If Utility.IsWebEnvironment And bResult = True Then ExecuteModuleCommand(__(392258143), New Object() {})
            Finally
                Me.GetDatabaseManager().EnableBackGroundUpdates = False
            End Try

            Return bResult
        End Function

        ''' <summary>
        ''' Returns the roles of the user
        ''' </summary>
        ''' <returns>ObjectList with Role objects for the user</returns>
        Public Function GetRoles() As ObjectList
            Return Role.GetRoles(Me.UserId)
        End Function

        Public Shared Function GetSelectedUser() As User

            ' Caches the selected user in the per-page-load table. With no cached entry, the id
            ' comes from the query string. A missing parameter returns Nothing without caching,
            ' and a non-numeric or unknown id throws from CInt or from the id constructor.
            Dim ht As Hashtable = Utility.PageLoadVariables
            If ht Is Nothing Then Return Nothing

            If ht(__(392265186)) Is Nothing _
                Then
                Dim uId As String
                uId = System.Web.HttpContext.Current.Request.QueryString(__(392260585))
                If uId IsNot Nothing Then
                    ht(__(392265186)) = New User(CInt(uId))
                    Return CType(ht(__(392265186)), User)
                Else
                    Return Nothing
                End If
            Else
                Return CType(ht(__(392265186)), User)
            End If
        End Function

        Public Shared Function GetCurrentUser() As User
            Return Session.GetCurrentUser()
        End Function

#End Region

#Region " Protected Methods "

        Protected Function GetChildRecords(ByVal where As WhereGroups, ByVal ownerId As Integer) As DataTable
            Dim userHasAccess As Boolean
            ' Owners 1 and 2 skip the permission call, which leaves userHasAccess False, so they
            ' always take the restricted branch below.
            Select Case ownerId
                Case 1, 2
                'skipping check
                Case Else
                    userHasAccess =
                        SecurityManager.UserHasPermission(ownerId, "None", 25)
            End Select


            ' Works on a clone, so the caller's groups are not changed.
            Dim ownerDependentWhereGroups As WhereGroups = where.Clone()

            If userHasAccess Then 'means if the user has admin access to users of the owner

                ' With access, API requests match rows where either of two owner-related columns
                ' equals ownerId; other requests match only the first column.
                If Utility.IsApiRequest() = True Then
                    Dim whereList As New WhereList(Me.TableName + __(392260506), ColumnOperator.Equal, ownerId)
                    whereList.Operator = WhereOperator.Or
                    whereList.Add(Me.TableName + __(392260482), ColumnOperator.Equal, ownerId)
                    ownerDependentWhereGroups.Add(New WhereGroup(whereList))
                Else

                    ownerDependentWhereGroups.Add(
                            New WhereGroup(
                                    New WhereList(Me.TableName + __(392260506), ColumnOperator.Equal, ownerId)))
                End If
            Else
                ' Without access, the first column must be 0, and the second must equal ownerId,
                ' or be 1 or 2 when ownerId is 2. For ownerId 2 that gives first column = 0 and
                ' second column in (1, 2).
                ownerDependentWhereGroups.Add(
                        New WhereGroup(
                                New WhereList(Me.TableName + __(392260506), ColumnOperator.Equal, 0)))
                If ownerId.Equals(2) Then

                    ownerDependentWhereGroups.Add(
                              New WhereGroup(
                                      New WhereList(Me.TableName + __(392260482), ColumnOperator.In,
                                                    New Object() {1, 2}
                                                    )))
                Else

                    ownerDependentWhereGroups.Add(
                            New WhereGroup(
                                    New WhereList(Me.TableName + __(392260482), ColumnOperator.Equal, ownerId)))


                End If 'End of Else Statement of Checking Ownerid's value 
            End If 'End of Else Statement of Checking UserHasAccess

            Return Me.GetAllRecords(ownerDependentWhereGroups)
        End Function

        Protected Function GetChildRecords(ByVal where As WhereGroups, ByVal ownerId As Integer,
                                           ByVal recursive As Boolean) As DataTable
            Dim keyValues() As Object
            ' Direct children come first. When recursive, each row whose owner value is 1 is
            ' skipped, and every other row's UserId is used as the owner for a deeper call.
            Dim records As DataTable = Me.GetChildRecords(where, ownerId)

            If records IsNot Nothing Then
                If recursive = True Then
                    ' The For upper bound is evaluated once, so rows appended during the loop are
                    ' not visited again. Their descendants were already gathered by the deeper
                    ' call that returned them.
                    For i As Integer = 0 To records.Rows.Count - 1
                        If CInt(records.Rows(i)(__(392269636))) = 1 Then Continue For

                        Dim subRecords As DataTable = Me.GetChildRecords(where, CInt(records.Rows(i)(__(392290164))),
                                                                         recursive)
                        If subRecords IsNot Nothing Then
                            For j As Integer = 0 To subRecords.Rows.Count - 1
                                keyValues = Nothing
                                For Each key As String In Me.KeyColumns
                                    ' Builds the key array with one slot per key column, in
                                    ' KeyColumns order; with one key column it has a single
                                    ' element.
                                    If keyValues Is Nothing Then ReDim keyValues(0) Else _
                                        ReDim Preserve keyValues(keyValues.Length)
                                    keyValues(keyValues.Length - 1) = subRecords.Rows(j)(key)
                                Next

                                ' Rows.Find needs the table's primary key to match these key
                                ' columns. A row already present is skipped, so a user reached
                                ' twice appears once.
                                If records.Rows.Find(keyValues) Is Nothing Then _
                                    records.Rows.Add(subRecords.Rows(j).ItemArray)
                            Next
                        End If
                    Next
                End If
            End If

            Return records
        End Function

#End Region

#Region " Database Methods "

        Public Sub SendMessage(ByVal message As MailMessage)
            ' Mail settings come from this user's owner, and the user is added as a recipient
            ' before sending.
            Dim cfg As New MailConfig(Me.OwnerId)
            message.AddTo(Me)
            message.Send(cfg)
        End Sub

        Public Shared Function GetUserName(ByVal userId As Integer) As String
            Return GetUserNameInternal(userId, __(392257773))
        End Function

        Public Shared Function GetUserFullName(ByVal userId As Integer) As String
            Return GetUserNameInternal(userId, __(392260530))
        End Function

        Public Shared Function GetUserFirstName(ByVal userId As Integer) As String
            Return GetUserNameInternal(userId, __(392260517))
        End Function

        Public Shared Function GetUserLastName(ByVal userId As Integer) As String
            Return GetUserNameInternal(userId, __(392260437))
        End Function

        Private Shared Function GetUserNameInternal(ByVal userId As Integer, ByVal fieldName As String) As String
            ' Ids 0, 1 and 2 return fixed text without any lookup. Other ids are read with the
            ' global security flag set to skip, and the flag is restored in Finally even when a
            ' value is returned early.
            Select Case userId
                Case 0
                    Return String.Empty
                Case 1
                    Return Resources.GlobalMessages.__SYSTEM
                Case 2
                    Return Resources.GlobalMessages.__SYSADMIN
                Case Else
                    Dim currentSkipSecurityCheck = GlobalSkipSecurityCheck
                    Try
                        GlobalSkipSecurityCheck = True 'Cache item should function without security.
                        ' A request for the signed-in user reads the property from the session
                        ' user by reflection, so fieldName must name a User property.
                        If Utility.IsWebEnvironment() AndAlso Session.IsAuthenticated AndAlso
                           userId = Session.GetCurrentUser().UserId Then _
                            Return CStr(Reflector.GetProperty(Session.GetCurrentUser(), fieldName))

                        Dim ht As Hashtable = Nothing
                        ' Results are cached in the per-page-load table under a key built from the
                        ' id and the field name. An id that is not found caches and returns an
                        ' empty string, so repeated lookups in the same page skip the query.
                        Dim keyName As String = String.Format(__(392287610), userId, fieldName)
                        If Utility.IsWebEnvironment() Then
                            ht = Utility.PageLoadVariables
                            If ht.ContainsKey(keyName) Then
                                Return CStr(ht(keyName))
                            End If
                        End If

                        Dim user As User = New User()
                        Dim returnVal As String = String.Empty

                        user.UserId = userId
                        If user.Find() Then returnVal = CStr(Reflector.GetProperty(user, fieldName))

                        If Not ht Is Nothing Then ht(keyName) = returnVal

                        Return returnVal
                    Finally
                        GlobalSkipSecurityCheck = currentSkipSecurityCheck
                    End Try
            End Select
        End Function

        Public Shared Function GetUserByUserName(ByVal userName As String, ByVal skipSecurityCheck As Boolean) As User
            ' Null, empty or badly formed names throw; the pattern is the same one
            ' ValidateDataFields and IsValidUserName use. Only an exact single match is returned;
            ' zero or several matches give Nothing.
            If String.IsNullOrEmpty(userName) Then Throw New ArgumentNullException(__(392260420))

            'Username should only contain alphanumeric characters. Underscores, and dashes.
            If Not Regex.IsMatch(userName, __(392258891), RegexOptions.IgnoreCase) Then _
                Throw _
                    New Exception(
                    Resources.Objects.[User].Message_UserNameNotValidFormat(IIf(String.IsNullOrEmpty(userName),
                                                                                __(392258916),
                                                                                userName)))

            Dim user As New User
            ' The caller decides whether this lookup bypasses the object's security checks.
            user.SkipSecurityCheck = skipSecurityCheck

            Dim whereList As New WhereList
            whereList.Add(__(392265498), userName)

            Dim users As ObjectList = user.GetObjectList(whereList)

            If users.Count = 1 Then
                Return CType(users(0), User)
            Else
                Return Nothing
            End If
        End Function

        Public Shared Function GetUserByBillingId(ByVal ownerId As Integer, ByVal billingId As String) As User
            If String.IsNullOrEmpty(billingId) Then Throw New ArgumentNullException(__(392260475))

            Dim user As New User
            Dim whereList As New WhereList
            ' Matches the billing id together with a second column equal to ownerId. As in the
            ' other lookups, only a single match is returned.
            whereList.Add(__(392260462), billingId)
            whereList.Add(__(392258674), ownerId)

            Dim users As ObjectList = user.GetObjectList(whereList)
            If users.Count = 1 Then
                Return CType(users(0), User)
            Else
                Return Nothing
            End If
        End Function

        Public Shared Function GetUserByBillingId(ByVal billingId As String) As User
            If String.IsNullOrEmpty(billingId) Then Throw New ArgumentNullException(__(392260372))

            Dim user As New User
            Dim whereList As New WhereList
            whereList.Add(__(392260462), billingId)
            ' This overload matches that second column against 1 or 2 instead of a given owner.
            whereList.Add(__(392258674), ColumnOperator.In, New Object() {1, 2})

            Dim users As ObjectList = user.GetObjectList(whereList)
            If users.Count = 1 Then
                Return CType(users(0), User)
            Else
                Return Nothing
            End If
        End Function

        Public Shared Function GetUsersByEmail(ByVal eMail As String) As ObjectList
            Return GetUsersByEmail(eMail, False)
        End Function

        Public Shared Function GetUsersByEmail(ByVal eMail As String, ByVal skipSecurityCheck As Boolean) As ObjectList
            If String.IsNullOrEmpty(eMail) Then Throw New ArgumentNullException(__(392260363))

            Dim user As New User

            user.SkipSecurityCheck = skipSecurityCheck

            Dim whereGroups As New WhereGroups

            Dim whereGroup As New WhereGroup
            Dim whereList As New WhereList
            ' The two conditions are joined with Or, so a user matches when either the column
            ' behind Email1 or the one behind Email2 equals the address. Several users can be
            ' returned.
            whereList.Add(__(392259063), eMail)
            whereList.Add(__(392258960), eMail)
            whereList.Operator = WhereOperator.Or

            whereGroup.Add(whereList)
            whereGroups.Add(whereGroup)

            Return user.GetObjectList(whereGroups)

        End Function

        Public Shared Function GetUserByUserName(ByVal userName As String) As User
            Return GetUserByUserName(userName, False)
        End Function

        ''' <summary>
        ''' Gives the same verdict on the pattern that ValidateDataFields enforces before a save.
        ''' Regex.IsMatch throws on Nothing.
        ''' </summary>
        Public Shared Function IsValidUserName(ByVal userName As String) As Boolean
            'Username should only contain alphanumeric characters. Underscores, and dashes.
            If Not Regex.IsMatch(userName, __(392258891), RegexOptions.IgnoreCase) Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Uses its own stored pattern with IgnoreCase. The Email1 and Email2 setters call it for
        ''' every non-empty value.
        ''' </summary>
        Public Shared Function IsValidEmail(ByVal email As String) As Boolean
            'Email validation
            If Not Regex.IsMatch(email, __(392260414), RegexOptions.IgnoreCase) Then Return False
            Return True
        End Function

#End Region

    End Class
End Namespace
