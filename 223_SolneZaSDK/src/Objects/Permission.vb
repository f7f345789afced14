Namespace Objects
    ''' <summary>
    ''' Read-only record: CanSave and CanDelete always return False.
    ''' </summary>
    Public Class Permission
        Inherits ObjectBase

        Public Sub New()
            MyBase.New()

            Me.TableName = "CoreSecurityPermissions"
            ' Composite key in the order ModuleId, PermissionId. Key values are passed in that
            ' order.
            Me.KeyColumns = "ModuleId,PermissionId".Split(",")

            ' -1 marks an unset id. ValidateKeys rejects it.
            SetValue("PermissionId", -1)

            Me.DefaultSortColumn = "PermissionId"
            RowStatus = RowStatus.New
        End Sub

        Public Sub New(ByVal moduleId As String, ByVal permissionId As Integer)
            Me.New()

            SetValue("PermissionId", permissionId)
            SetValue("ModuleId", moduleId)

            ValidateKeys()
            If Not Find() Then
                Throw New Exception("Permission " & permissionId & " not found in module " & moduleId & ".")
            End If
        End Sub

#Region " Properties "

        Public Property PermissionId() As Integer
            Get
                Return GetIntegerValue("PermissionId")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("PermissionId cannot be null.")
                Else
                    SetValue("PermissionId", value)
                End If
            End Set
        End Property
        Public Property ModuleId() As String
            Get
                Return GetStringValue("ModuleId")
            End Get
            Set(ByVal value As String)
                ' Nothing is rejected here, but an empty string is accepted. ValidateKeys rejects
                ' an empty value only when loading by key.
                If IsNothing(value) Then
                    Throw New ArgumentNullException("ModuleId cannot be null.")
                Else
                    SetValue("ModuleId", value)
                End If
            End Set
        End Property
        Public ReadOnly Property Name() As String
            Get
                Return GetStringValue("Name")
            End Get
        End Property
        Public ReadOnly Property CategoryId() As Integer
            Get
                ' Reads as 0 when the column has no value.
                Return GetIntegerValue("CategoryId", 0)
            End Get
        End Property

        Private _SameRoleRequiredPermissions As Security.GroupInfo() = Nothing
        ''' <summary>
        ''' Gets the permission required to view this from the same role type.  Returns the index of every item
        ''' </summary>
        ''' <value>Gets as List(Of Integer)</value>
        ''' <returns>A list of numerically indexed permissions that are required</returns>
        ''' <remarks>
        ''' This value is a pipe delimited value.  For more information on how this relates to permission bit order,
        ''' check out the Bitwise column of the CoreSecurityPermissions table.  There you'll note that this same value
        ''' is stored as an ordered list of true/false by the Bitwise value.  Enabling order to control permissions,
        ''' and wether or not they are inherited by any given role type based on the <see cref="RoleOwnerRequiredPermissions"/>.
        ''' </remarks>
        Public ReadOnly Property SameRoleRequiredPermissions() As Security.GroupInfo()
            Get
                If _SameRoleRequiredPermissions Is Nothing Then
                    Dim parsedPermissionList As New Security.PermissionsParser(GetStringValue("RequiredPermissions"))
                    _SameRoleRequiredPermissions = parsedPermissionList.Groups
                End If
                Return _SameRoleRequiredPermissions
            End Get
        End Property

        Private _RoleOwnerRequiredPermissions As Security.GroupInfo() = Nothing
        ''' <summary>
        ''' Gets the permission required to view something when the roletype and the parent roletype are the same.
        ''' Returns the index of every item that is required to view something if the parent is the same as the
        ''' child.  If the parent role isn't the same then this is completely ignored.
        ''' </summary>
        ''' <value>Gets as List(Of Integer)</value>
        ''' <returns>A list of numerically indexed permissions that are required</returns>
        ''' <remarks>
        ''' This value is a pipe delimited value.  For more information on how this relates to permission bit order,
        ''' check out the Bitwise column of the CoreSecurityPermissions table.  There you'll note that this same value
        ''' is stored as an ordered list of true/false by the Bitwise value.  Enabling order to control permissions,
        ''' and wether or not they are inherited by any given role type based on the <see cref="SameRoleRequiredPermissions"/>.
        ''' </remarks>
        Public ReadOnly Property RoleOwnerRequiredPermissions() As Security.GroupInfo()
            Get
                If _RoleOwnerRequiredPermissions Is Nothing Then
                    Dim parsedPermissionList As New Security.PermissionsParser(GetStringValue("RequiredPermissionsWhenRoleOwner"))
                    _RoleOwnerRequiredPermissions = parsedPermissionList.Groups
                End If
                Return _RoleOwnerRequiredPermissions
            End Get
        End Property

        Public ReadOnly Property PermissionType() As Security.PermissionType
            Get
                ' A missing type reads as -1. Enum.Parse accepts any numeric string even if it is
                ' not a defined member, so an undefined value passes through unchecked.
                Return [Enum].Parse(GetType(Security.PermissionType), GetIntegerValue("PermissionTypeId", -1).ToString())
            End Get
        End Property
        Public ReadOnly Property TopLevelOnly() As Boolean
            Get
                ' Stored as an integer. Only exactly 1 counts as true.
                Return GetIntegerValue("TopLevelOnly", 0).Equals(1)
            End Get
        End Property

#End Region

#Region " Overridable method of 'valid'ation "

        Public Overrides Function CanSave() As Boolean
            Return False
        End Function

        Public Overrides Function CanDelete() As Boolean
            Return False
        End Function

        Protected Overrides Sub ValidateKeys()
            If IsNothing(Me.PermissionId) Then
                Throw New ArgumentNullException("PermissionId cannot be null.")
            ElseIf Me.PermissionId <= 0 Then
                Throw New ArgumentOutOfRangeException("PermissionId", "Must be greater than zero.")
            End If
            ' An empty ModuleId is rejected as well as Nothing.
            If String.IsNullOrEmpty(Me.ModuleId) Then
                Throw New ArgumentOutOfRangeException("ModuleId", "Must not be empty or null.")
            End If
        End Sub

#End Region

    End Class
End Namespace
