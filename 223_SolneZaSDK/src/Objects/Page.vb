' Maps a page row keyed by ModuleId and PageId, read together with its role type from
' CoreSecurityRoleTypes, with read-only access to its url and two permission lists. The key
' constructor first tries Find. If that fails, it searches a cached DataTable of pages and binds
' the object to the matching cached row, and it throws if neither source has the page.
Namespace Objects

    Public Class Page
        Inherits ObjectBase

#Region " Constructors "

        Public Sub New()
            Me.TableName = "Pages"
            SelectTables.Add("Pages")
            SelectTables.Add("CoreSecurityRoleTypes")
            ' Selection spans both tables: Pages.CoreSecurityRoleTypeId is compared with
            ' TableEqual against the role type's own id, and CoreSecurityRoleTypes.IsActive must
            ' equal 1.
            SelectWhere.Add("Pages.CoreSecurityRoleTypeId", Interfaces.Database.ColumnOperator.TableEqual, "CoreSecurityRoleTypes.CoreSecurityRoleTypeId")
            SelectWhere.Add("CoreSecurityRoleTypes.IsActive", Interfaces.Database.ColumnOperator.Equal, 1)

            ' Two key columns, split on the comma, so keys go in the order ModuleId then PageId,
            ' and sorting follows the same order.
            Me.KeyColumns = "ModuleId,PageId".Split(",")

            Me.SetValue("ModuleId", String.Empty)
            Me.SetValue("PageId", -1)

            Me.AdvancedSort.Add("ModuleId")
            Me.AdvancedSort.Add("PageId")
            Me.UseApplicationDataField = False
            RowStatus = RowStatus.New
        End Sub

        Public Sub New(moduleId As String, pageId As Integer)
            Me.New()

            Me.SetValue("ModuleId", moduleId)
            Me.SetValue("PageId", pageId)

            ' validate the new keys
            Me.ValidateKeys()

            ' get the existing data
            If Not Find() Then
                'load from cache
                Dim dtPages As DataTable = CType(Cache.GetFromCache("solneZa.CoreDataPages"), DataTable)

                If dtPages IsNot Nothing Then
                    ' Linear scan of the cached table; with cached rows (Core,1) and (Core,2),
                    ' asking for (Core,2) matches at index 1, so RowId becomes 1 and the object
                    ' reads that row as unmodified.
                    For i = 0 To (dtPages.Rows.Count - 1)
                        If CStr(dtPages.Rows(i).Item("ModuleId")) = moduleId And CInt(dtPages.Rows(i).Item("PageId")) = pageId Then
                            ObjectData = dtPages
                            RowStatus = RowStatus.NotModified
                            RowId = i
                            Exit Sub
                        End If
                    Next
                End If

                ' Reached when Find failed and either the cache held no table or no row matched
                ' both keys.
                Throw New Exception(Resources.Objects.Page.Message_NotFoundFormat(moduleId, pageId))
            End If
        End Sub

#End Region

#Region " Properties "

        Public ReadOnly Property ModuleId() As String
            Get
                Return GetStringValue("ModuleId")
            End Get
        End Property

        Public ReadOnly Property PageId() As Integer
            Get
                Return GetIntegerValue("PageId")
            End Get
        End Property

        Public ReadOnly Property PageUrl() As String
            Get
                Return GetStringValue("PageUrl")
            End Get
        End Property

        Private _RequiredPermissions As Security.GroupInfo() = Nothing
        Public ReadOnly Property RequiredPermissions As Security.GroupInfo()
            Get
                ' Each list is parsed once from its own column and cached in its field:
                ' RequiredCoreSecurityRoleTypeIds here and RequiredRoleTypeIdsForMenu below.
                If _RequiredPermissions Is Nothing Then
                    Dim parser As New Security.PermissionsParser(GetStringValue("RequiredCoreSecurityRoleTypeIds"))
                    _RequiredPermissions = parser.Groups
                End If
                Return _RequiredPermissions
            End Get
        End Property

        Private _RequiredPermissionsForMenu As Security.GroupInfo() = Nothing
        Public ReadOnly Property RequiredPermissionsForMenu As Security.GroupInfo()
            Get
                If _RequiredPermissionsForMenu Is Nothing Then
                    Dim parser As New Security.PermissionsParser(GetStringValue("RequiredRoleTypeIdsForMenu"))
                    _RequiredPermissionsForMenu = parser.Groups
                End If
                Return _RequiredPermissionsForMenu
            End Get
        End Property

#End Region

    End Class

End Namespace
