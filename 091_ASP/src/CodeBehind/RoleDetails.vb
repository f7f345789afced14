Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/RoleDetails.ascx (ASP.interface_base_usercontrols_roledetails_ascx):
    ''' shows the role the query string's section names (a new role without one) with its permissions
    ''' as a tree of check boxes, saves the role and its checked permissions on the tool bar's Save
    ''' button and deletes the role on Delete.
    ''' </summary>
    Public Class RoleDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents TabRoleInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabResellerOptions As Telerik.Web.UI.RadTab
        Protected WithEvents TabRoleMembers As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripRoleDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelRoleOwnerId As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelRoleOwnerIdDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLinkOwnerIdDisplay As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents TROwnerInfo As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelRoleName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxRoleName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorRoleName As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents CheckBoxIsSubAdminRole As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRIsSubAdminRole As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxRoleEnabled As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelPermissions As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadTreeViewPermissions As Telerik.Web.UI.RadTreeView
        Protected WithEvents RecordInformation1 As ASP.interface_base_usercontrols_recordinformation_ascx
        Protected WithEvents PageViewRoleInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents LabelThemeLimit As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxThemeLimit As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents PageViewResellerOptions As Telerik.Web.UI.RadPageView
        Protected WithEvents GridMembers As ASP.interface_base_usercontrols_users_ascx
        Protected WithEvents PageViewRoleMembers As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageRoleDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Private _selectedRole As Role

        ''' <summary>
        ''' The role the query string names (section), or a new role when it names none.
        ''' </summary>
        Public Property SelectedRole As Role
            Get
                If _selectedRole Is Nothing Then
                    _selectedRole = Role.GetSelectedRole()
                    If _selectedRole Is Nothing Then _selectedRole = New Role()
                End If
                Return _selectedRole
            End Get
            Set(value As Role)
                _selectedRole = value
            End Set
        End Property

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
            ' The tree keeps no nodes between requests: on a postback they are built again before
            ' the posted check boxes are applied to them.
            If IsPostBack Then FillPermissions(New ObjectList())
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Try
                LoadRole(SelectedRole)
            Catch ex As Exception
                ShowMessage(ex.Message, ex)
                PanelContainer.Enabled = False
            End Try
        End Sub

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            Select Case e.Item.Value
                Case "save"
                    Page.Validate()
                    If Page.IsValid Then SaveRole()
                Case "delete"
                    DeleteRole()
            End Select
        End Sub

        ''' <summary>
        ''' Shows the role's values and fills the permission tree, its permissions checked.
        ''' </summary>
        Protected Sub LoadRole(selected As Role)
            Dim isNew As Boolean = selected.RowStatus = RowStatus.New
            TextBoxRoleName.Text = selected.Name
            CheckBoxRoleEnabled.Checked = isNew OrElse selected.Enabled
            CheckBoxIsSubAdminRole.Checked = selected.IsSubAdminRole
            TRIsSubAdminRole.Visible = isNew
            NumericTextBoxThemeLimit.Value = selected.ResellerThemeLimit
            TROwnerInfo.Visible = Not isNew
            If Not isNew Then
                HyperLinkOwnerIdDisplay.Text = HttpUtility.HtmlEncode(selected.OwnerIdFriendlyName)
                TabRoleMembers.Visible = True
            Else
                TabRoleMembers.Visible = False
            End If
            TabResellerOptions.Visible = selected.IsSubAdminRole
            FillPermissions(If(isNew, New ObjectList(), RolePermission.GetRolePermisions(selected.RoleId)))
            RecordInformation1.LoadRecord(selected)
            If TabToolBar1.ButtonDelete IsNot Nothing Then TabToolBar1.ButtonDelete.Visible = Not isNew
        End Sub

        ''' <summary>
        ''' One node per module and one check box node per permission (value "module|permission").
        ''' </summary>
        Protected Sub FillPermissions(granted As ObjectList)
            Dim checkedValues As New HashSet(Of String)
            For Each rp As RolePermission In granted
                checkedValues.Add(rp.ModuleId & "|" & rp.PermissionId)
            Next
            RadTreeViewPermissions.Nodes.Clear()
            Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
            Try
                Dim moduleNode As Telerik.Web.UI.RadTreeNode = Nothing
                For Each row As DataRow In db.Execute("SELECT ModuleId, PermissionId, Name FROM CoreSecurityPermissions ORDER BY ModuleId, PermissionId").Rows
                    Dim moduleId As String = CStr(row("ModuleId"))
                    If moduleNode Is Nothing OrElse moduleNode.Value <> moduleId Then
                        moduleNode = New Telerik.Web.UI.RadTreeNode() With {.Text = moduleId, .Value = moduleId, .Expanded = True}
                        RadTreeViewPermissions.Nodes.Add(moduleNode)
                    End If
                    Dim value As String = moduleId & "|" & CInt(row("PermissionId"))
                    moduleNode.Nodes.Add(New Telerik.Web.UI.RadTreeNode() With {.Text = HttpUtility.HtmlEncode(Convert.ToString(row("Name"))), .Value = value, .Checked = checkedValues.Contains(value)})
                Next
            Finally
                db.Disconnect()
            End Try
        End Sub

        ''' <summary>
        ''' Saves the role and replaces its permissions with the checked ones, then shows the outcome.
        ''' </summary>
        Protected Function SaveRole() As Boolean
            Try
                Dim selected As Role = SelectedRole
                Dim isNew As Boolean = selected.RowStatus = RowStatus.New
                selected.Name = TextBoxRoleName.Text.Trim()
                selected.Enabled = CheckBoxRoleEnabled.Checked
                If isNew Then
                    selected.RoleType = If(CheckBoxIsSubAdminRole.Checked, RoleType.SubAdmin, RoleType.User)
                    selected.OwnerId = SolneZa.SDK.Security.SecurityManager.GetCurrentUserObjectOwner()
                    selected.GenerateKey()
                End If
                If selected.IsSubAdminRole Then selected.ResellerThemeLimit = NumericTextBoxThemeLimit.IntegerValue
                RecordInformation1.SaveRecord(selected)
                selected.Save()
                SavePermissions(selected)
                ShowMessage(SolneZa.SDK.Resources.Objects.Role.Message_Saved, Nothing)
                Return True
            Catch ex As Exception
                ShowMessage(ex.Message, ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Adds the checked permissions the role lacks and removes the unchecked ones it has.
        ''' </summary>
        Protected Sub SavePermissions(selected As Role)
            Dim existing As New Dictionary(Of String, RolePermission)
            For Each rp As RolePermission In RolePermission.GetRolePermisions(selected.RoleId)
                existing(rp.ModuleId & "|" & rp.PermissionId) = rp
            Next
            For Each moduleNode As Telerik.Web.UI.RadTreeNode In RadTreeViewPermissions.Nodes
                For Each node As Telerik.Web.UI.RadTreeNode In moduleNode.Nodes
                    If node.Checked AndAlso Not existing.ContainsKey(node.Value) Then
                        Dim parts As String() = node.Value.Split("|"c)
                        Dim rp As New RolePermission() With {.RoleId = selected.RoleId, .ModuleId = parts(0), .PermissionId = CInt(parts(1))}
                        rp.Save()
                    ElseIf Not node.Checked AndAlso existing.ContainsKey(node.Value) Then
                        existing(node.Value).Delete()
                    End If
                Next
            Next
        End Sub

        ''' <summary>
        ''' Deletes the selected role (refused while users are assigned to it) and shows the outcome.
        ''' </summary>
        Protected Function DeleteRole() As Boolean
            Try
                If Not SelectedRole.Delete() Then
                    ShowMessage(SolneZa.SDK.Resources.Objects.Role.Message_DeleteError, Nothing)
                    Return False
                End If
                PanelContainer.Enabled = False
                Return True
            Catch ex As Exception
                ShowMessage(ex.Message, ex)
                Return False
            End Try
        End Function

        Private Sub ShowMessage(text As String, ex As Exception)
            If TabToolBar1 Is Nothing OrElse TabToolBar1.Message Is Nothing Then Return
            If ex Is Nothing Then
                TabToolBar1.Message.ShowMessage(text)
            Else
                TabToolBar1.Message.ShowErrorMessage(text, ex)
            End If
        End Sub

    End Class
End Namespace
