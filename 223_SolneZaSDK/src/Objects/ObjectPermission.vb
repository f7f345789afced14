' Maps one row of the ObjectPermissions table, keyed only by ClassName, and exposes its read,
' create, edit and delete permission columns as parsed GroupInfo arrays, plus an owner column
' name. The parameterless constructor builds an unsaved template. The ClassName constructor fills
' the key, validates it and then looks up the stored row. Each permission array is parsed on first
' access and kept in its own field, and GetPermissions builds its list through a fresh template.
Namespace Objects
    Public Class ObjectPermission
        Inherits ObjectBase

#Region " Constructors "

        Public Sub New()
            Me.TableName = "ObjectPermissions"
            ' Split with no separator splits on white space, so KeyColumns is the one-element
            ' array {"ClassName"}, which the sort column below reuses.
            Me.KeyColumns = "ClassName".Split()

            Me.SetValue("ClassName", String.Empty)

            Me.DefaultSortColumn = Me.KeyColumns(0)
            Me.UseApplicationDataField = False
            RowStatus = RowStatus.New
        End Sub

        Public Sub New(className As String)
            Me.New()

            ' The key must be set before ValidateKeys, which reads it back through ClassName; a
            ' null or empty name throws ArgumentNullException, and Find's result is not checked,
            ' so nothing is thrown when no row matches.
            SetValue("ClassName", className)

            ' validate the new keys
            ValidateKeys()

            ' get the existing data
            Find()
        End Sub

#End Region

#Region " Methods "

        Protected Overrides Sub ValidateKeys()
            If String.IsNullOrEmpty(ClassName) Then
                Throw New ArgumentNullException("ClassName")
            End If
        End Sub

#End Region

#Region " Properties "

        Public ReadOnly Property ClassName() As String
            Get
                Return GetStringValue("ClassName")
            End Get
        End Property

        Private permissionReadGroups As Security.GroupInfo() = Nothing
        Public ReadOnly Property ReadPermissions() As Security.GroupInfo()
            Get
                ' Parsed once from ReadPermissionIds and then cached; the three properties below
                ' work the same way, so once a property has been read, a later change to its
                ' stored column is not reflected.
                If permissionReadGroups Is Nothing Then
                    Dim parsedPermissionList As New Security.PermissionsParser(GetStringValue("ReadPermissionIds"))
                    permissionReadGroups = parsedPermissionList.Groups
                End If
                Return permissionReadGroups
            End Get
        End Property

        Private permissionCreateGroups As Security.GroupInfo() = Nothing
        Public ReadOnly Property CreatePermissions() As Security.GroupInfo()
            Get
                If permissionCreateGroups Is Nothing Then
                    Dim parsedPermissionList As New Security.PermissionsParser(GetStringValue("CreatePermissionIds"))
                    permissionCreateGroups = parsedPermissionList.Groups
                End If
                Return permissionCreateGroups
            End Get
        End Property

        Private permissionEditGroups As Security.GroupInfo() = Nothing
        Public ReadOnly Property EditPermissions() As Security.GroupInfo()
            Get
                If permissionEditGroups Is Nothing Then
                    ' Edit permissions come from the UpdatePermissionIds column, not from a column
                    ' named for Edit.
                    Dim parsedPermissionList As New Security.PermissionsParser(GetStringValue("UpdatePermissionIds"))
                    permissionEditGroups = parsedPermissionList.Groups
                End If
                Return permissionEditGroups
            End Get
        End Property
        Private permissionDeleteGroups As Security.GroupInfo() = Nothing
        Public ReadOnly Property DeletePermissions() As Security.GroupInfo()
            Get
                If permissionDeleteGroups Is Nothing Then
                    Dim parsedPermissionList As New Security.PermissionsParser(GetStringValue("DeletePermissionIds"))
                    permissionDeleteGroups = parsedPermissionList.Groups
                End If
                Return permissionDeleteGroups
            End Get
        End Property
        Public ReadOnly Property OwnerIdColumn() As String
            Get
                Return GetStringValue("OwnerIdColumn")
            End Get
        End Property

#End Region

#Region " Shared Methods "

        ''' <summary>
        ''' Gets a list of all permissions
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetPermissions() As ObjectList
            ' The new instance serves only as the template whose table drives GetObjectList; the
            ' WhereList is passed with no entries added.
            Return New ObjectPermission().GetObjectList(New SolneZa.Interfaces.Database.WhereList)
        End Function

#End Region

    End Class
End Namespace
