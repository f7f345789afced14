' Holds the support module settings for one account in a single SupportConfig row keyed by UserId,
' with booleans kept as 1/0 integers and the upload limit stored in kilobytes. Both constructors
' end in Init, which maps the system admin to the system user and loads the row. For any account
' other than the system user, Init also copies the attachment settings from the system user's
' config into private fields, and the attachment getters return those copies, so attachment rules
' come only from the system-wide row. GetParentSupportConfig and GetConfigForParent pick the
' config that governs a given user's parent account.
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects

Namespace Objects
    Public Class SupportConfig
        Inherits ObjectBase

#Region "AttachmentHocus"
        ''' <summary>
        ''' Filled in Init only for non-system configs; for the system config they stay False, empty
        ''' and 0 because its getters read the row instead.
        ''' </summary>
        Private _emailEnable As Boolean = False
        Private _attachmentExtensions As String = String.Empty
        Private _uploadSize As Long = 0
#End Region

        Public Sub New()
            ' Defaults to the system user outside a web request or without a signed-in user;
            ' otherwise the owning account is resolved from the selected or current user.
            Dim ownerId As Integer = SolneZa.SDK.Security.SecurityManager.SystemUserId
            If SolneZa.SDK.Utility.IsWebEnvironment AndAlso SolneZa.SDK.Session.IsAuthenticated Then
                Dim userViewing As SolneZa.SDK.Objects.User
                Dim isAdministrating As Boolean = False
                If SolneZa.SDK.Objects.User.GetSelectedUser IsNot Nothing Then
                    isAdministrating = True
                    userViewing = SolneZa.SDK.Objects.User.GetSelectedUser
                Else
                    userViewing = SolneZa.SDK.Session.GetCurrentUser
                End If

                ' An administrator acting on a selected user takes that user's OwnerId; a normal
                ' user's owner comes from GetUserObjectOwner.
                Select Case userViewing.OwnerId
                    Case SolneZa.SDK.Security.SecurityManager.SystemUserId
                        ownerId = SolneZa.SDK.Security.SecurityManager.SystemUserId
                    Case Else
                        If isAdministrating Then
                            ownerId = userViewing.OwnerId
                        Else
                            ownerId = SolneZa.SDK.Security.SecurityManager.GetUserObjectOwner(userViewing.UserId)
                        End If
                End Select
            End If
            Init(ownerId)
        End Sub

        Public Sub New(ByVal userId As Integer)
            ' Skips the session lookup, so the caller supplies the account id directly.
            Init(userId)
        End Sub

        Private Sub Init(ByVal ownerId As Integer)
            TableName = "SupportConfig"
            ' Split with no arguments splits on whitespace, which gives the single key column
            ' UserId.
            KeyColumns = "UserId".Split
            UseApplicationDataField = True
            RowStatus = RowStatus.[New]

            ' System admin settings are kept in the system user's row.
            Select Case ownerId
                Case SolneZa.SDK.Security.SecurityManager.SystemAdminUserId
                    ownerId = SolneZa.SDK.Security.SecurityManager.SystemUserId
            End Select

            SetValue("UserId", ownerId)
            ' The result of Find is not checked, so when no row matches, the getters fall back to
            ' their default arguments.
            Find()

            ' 1 Is the system config
            If Not UserId = SolneZa.SDK.Security.SecurityManager.SystemUserId Then
                ' That config's UserId is SystemUserId, so this nested construction skips this
                ' branch and does not recurse further.
                Dim sysConf As New SupportConfig(SolneZa.SDK.Security.SecurityManager.SystemUserId)
                _emailEnable = sysConf.EnableAttachments
                _attachmentExtensions = sysConf.AttachmentExtensions
                _uploadSize = sysConf.MaxUploadSize
            End If

        End Sub

#Region "Fields"
        ''' <summary>
        ''' The user that owns the support config
        ''' </summary>
        Public Property UserId As Integer
            Get
                ' Reads 1 when no UserId value is held.
                Return GetIntegerValue("UserId", 1)
            End Get
            Set(value As Integer)
                SetValue("UserId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets a value that indicates whether tickets can be submitted
        ''' </summary>
        Public Property Enabled As Boolean
            Get
                ' Any stored value other than 1 reads as False.
                Return GetIntegerValue("Enabled", 0) = 1
            End Get
            Set(value As Boolean)
                SetValue("Enabled", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets a value that indicates whether tickets are automatically assigned
        ''' </summary>
        Public Property AutoAssign As Boolean
            Get
                Return GetIntegerValue("AutoAssign", 0) = 1
            End Get
            Set(value As Boolean)
                SetValue("AutoAssign", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets a value that indicates whether tickets are deleted when their owner is deleted
        ''' </summary>
        Public Property DeleteTicketsWithUser As Boolean
            Get
                Return GetIntegerValue("DeleteTicketsWithUser", 0) = 1
            End Get
            Set(value As Boolean)
                SetValue("DeleteTicketsWithUser", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the number of days a ticket remains in Open status before it is automatically closed 
        ''' </summary>
        Public Property AutoCloseDays As Integer
            Get
                Return GetIntegerValue("AutoCloseDays", 0)
            End Get
            Set(value As Integer)
                SetValue("AutoCloseDays", value)
            End Set
        End Property

        Public Property DisplayName As UserDisplayName
            Get
                ' The display choice is stored as an integer in the Name column; for example, 5
                ' reads as FirstInitialLastName.
                Return CType(GetIntegerValue("Name", 0), UserDisplayName)
            End Get
            Set(value As UserDisplayName)
                SetValue("Name", CInt(value))
            End Set
        End Property

        Public Property EnableAttachments As Boolean
            Get
                ' For non-system accounts the row is ignored and the system value copied in Init
                ' is returned, even after the setter writes a new value.
                If UserId <> SolneZa.SDK.Security.SecurityManager.SystemUserId Then Return _emailEnable
                Return GetIntegerValue("EnableAttachments", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("EnableAttachments", IIf(value, 1, 0))
            End Set
        End Property

        Public Property AttachmentExtensions As String
            Get
                If UserId <> SolneZa.SDK.Security.SecurityManager.SystemUserId Then Return _attachmentExtensions
                Return GetStringValue("AttachmentExtensions")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("AttachmentExtensions", value)
            End Set
        End Property

        ''' <summary>
        ''' Setting 1,500,000 bytes stores 1465 KB (1464.84 rounded), which reads back as 1,500,160
        ''' bytes; Math.Round rounds exact halves to the even number.
        ''' </summary>
        Public Property MaxUploadSize As Long
            Get
                ' Convert to bytes
                If UserId <> SolneZa.SDK.Security.SecurityManager.SystemUserId Then Return _uploadSize
                ' Widening to Long before multiplying keeps large kilobyte values from overflowing
                ' Integer; for example, 2048 stored returns 2,097,152.
                Return CLng(GetIntegerValue("MaxUploadSize")) * 1024
            End Get
            Set(value As Long)
                ' Convert to KB
                SetValue("MaxUploadSize", CInt(Math.Round(value / 1024, 0)))
            End Set
        End Property
#End Region

        Public Shared Function GetConfigForParent(userId As Integer) As SupportConfig
            Dim u As New SolneZa.SDK.Objects.User
            ' Find runs with the security check skipped, and an unknown user id returns Nothing
            ' instead of throwing.
            u.SkipSecurityCheck = True
            u.UserId = userId


            If u.Find Then
                Return GetParentSupportConfig(u)
            Else
                Return Nothing
            End If
        End Function

        Public Shared Function GetParentSupportConfig(ByVal user As SolneZa.SDK.Objects.User) As SupportConfig
            Dim p As Integer = SolneZa.SDK.Security.SecurityManager.SystemUserId
            ' Users owned by the system user or system admin get the system config; for all others
            ' the config is keyed by what GetUserObjectOwner returns for their OwnerId, not for
            ' their own UserId.
            Select Case user.OwnerId
                Case SolneZa.SDK.Security.SecurityManager.SystemUserId, SolneZa.SDK.Security.SecurityManager.SystemAdminUserId
                    p = SolneZa.SDK.Security.SecurityManager.SystemUserId
                Case Else
                    p = SolneZa.SDK.Security.SecurityManager.GetUserObjectOwner(user.OwnerId)
            End Select

            Return New SupportConfig(p)
        End Function
    End Class
End Namespace
