Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Security

Namespace Objects
#Region "Role Permissions"
    ''' <summary>
    ''' Represents a Permission assigned to a specific Role
    ''' <code>
    ''' Dim rolePermission As New SolneZa.SDK.Objects.RolePermission(roleId, moduleId, permissionId)
    ''' </code>
    ''' </summary>
    Public Class RolePermission
        Inherits ObjectBase

        ''' <summary>
        ''' Creates a New <see cref="RolePermission"/>
        ''' </summary>
        Public Sub New()
            TableName = Resources.Objects.Role.TableName
            KeyColumns = Resources.Objects.Role.PrimaryKeys.Split(",".ToCharArray())
            SetValue(Resources.Objects.Role.Column_RoleId, -1)
            SetValue(Resources.Objects.RolePermission.Column_PermissionId, -1)
            SetValue(Resources.Objects.RolePermission.Column_ModuleId, String.Empty)

            DefaultSortColumn = Resources.Objects.Role.Column_RoleId
            RowStatus = RowStatus.[New]
            UseApplicationDataField = False
            EnableCacheForObjectList = True
        End Sub

        ''' <summary>
        ''' Creates a New <see cref="RolePermission"/> and loads an existing record based on RoleId, ModuleId, and PermissionId specified
        ''' </summary>
        ''' <param name="roleId"><see cref="Integer"/> Ordinal Value of RoleId</param>
        ''' <param name="moduleId"><see cref="String"/> Unique Key</param>
        ''' <param name="permissionId"><see cref="Integer"/> Ordinal Value of PermissionId</param>
        Public Sub New(roleId As Integer, moduleId As String, permissionId As Integer)
            Me.New()
            SetValue(Resources.Objects.Role.Column_RoleId, roleId)
            SetValue(Resources.Objects.RolePermission.Column_PermissionId, permissionId)
            SetValue(Resources.Objects.RolePermission.Column_ModuleId, moduleId)
            ValidateKeys() 'Will throw an Argument exception if the key der values haven't been specified

            ' Find where clause will be based on keys.
            If Not Me.Find() Then
                Throw New Exception(Resources.Objects.Role.Title & " ID " & Me.RoleId.ToString & " for permission " & Me.PermissionId.ToString & " of module " & Me.ModuleId.ToString & " does not exist.")
            End If
        End Sub

        ''' <summary>
        ''' Represents the Role Id
        ''' </summary>
        ''' <remarks>Direct SolneZa Database manipulation for reading/writing to this is not supported.</remarks>
        Public Property RoleId As Integer
            Get
                Return GetIntegerValue(Resources.Objects.Role.Column_RoleId, -1)
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException(GetResourceString("Objects.Role.RoleId"))
                End If

                SetValue(Resources.Objects.Role.Column_RoleId, value)
            End Set
        End Property

        ''' <summary>
        ''' Represents the Module Id
        ''' </summary>
        ''' <remarks>Direct SolneZa Database manipulation for reading/writing to this is not supported.</remarks>
        Public Property ModuleId As String
            Get
                Return GetStringValue(Resources.Objects.RolePermission.Column_ModuleId)
            End Get
            Set(ByVal value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException(GetResourceString("Objects.RolePermission.ModuleId"))
                End If

                SetValue(Resources.Objects.RolePermission.Column_ModuleId, value)
            End Set
        End Property

        ''' <summary>
        ''' Represents the Permission Id
        ''' </summary>
        ''' <remarks>Direct SolneZa Database manipulation for reading/writing to this is not supported.</remarks>
        Public Property PermissionId As Integer
            Get
                Return GetIntegerValue(Resources.Objects.RolePermission.Column_PermissionId, -1)
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException(GetResourceString("Objects.RolePermission.PermissionId"))
                End If
                SetValue(Resources.Objects.RolePermission.Column_PermissionId, value)
            End Set
        End Property

        ''' <summary>
        ''' Represents the <see cref="Security.PermissionType"/>
        ''' </summary>
        Public ReadOnly Property PermissionType As PermissionType
            Get
                Dim lookupPermission As New Permission()
                lookupPermission.PermissionId = PermissionId
                lookupPermission.ModuleId = ModuleId

                If lookupPermission.Find() Then
                    Return lookupPermission.PermissionType
                Else
                    Return PermissionType.Unknown
                End If
            End Get
        End Property

        ''' <summary>
        ''' Validates Keys specified
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            If (IsNothing(RoleId)) Then Throw New ArgumentNullException(GetResourceString("Objects.Role.RoleId"))
            If (IsNothing(PermissionId)) Then Throw New ArgumentNullException(GetResourceString("Objects.RolePermission.PermissionId"))
            If (IsNothing(ModuleId)) Then Throw New ArgumentNullException(GetResourceString("Objects.RolePermission.ModuleId"))

            If (RoleId < 1) Then
                Dim roleInstance As New Role
                Throw New ArgumentOutOfRangeException(GetResourceString("Objects.Role.RoleId"))
            End If

            If (PermissionId < 0) Then
                Throw New ArgumentOutOfRangeException(GetResourceString("Objects.RolePermission.PermissionId"), GetResourceString("Objects.RolePermission.PermissionId_Description"))
            End If

            If (String.IsNullOrEmpty(ModuleId)) Then
                Throw New ArgumentOutOfRangeException(GetResourceString("Objects.RolePermission.ModuleId"), GetResourceString("Objects.RolePermission.ModuleId_Description"))
            End If
        End Sub

        ''' <summary>
        ''' Gets a ObjectList of RolePermissions
        ''' </summary>
        ''' <param name="roleId">RoleId</param>
        ''' <returns>ObjectList of RolePermissions</returns>
        Public Shared Function GetRolePermisions(roleId As Integer) As ObjectList
            Dim whereList = New WhereList()
            whereList.Add(Resources.Objects.Role.Column_RoleId, roleId)
            Dim rolePermission = New RolePermission()

            Return rolePermission.GetObjectList(whereList)
        End Function

    End Class

#End Region
End Namespace
