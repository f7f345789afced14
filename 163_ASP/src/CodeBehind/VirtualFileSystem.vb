Imports SolneZa.SDK.VirtualFileSystem

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/VirtualFileSystem.ascx (ASP.interface_base_usercontrols_virtualfilesystem_ascx): edits a list of virtual
    ''' directories (VirtualDirectories) with their default permissions and permissions by file name, file path and
    ''' subdirectory, the form the file servers' VirtualDirectory reads.
    ''' </summary>
    Partial Public Class VirtualFileSystem
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxFilePermissionWriteFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePermissionRenameFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePermissionDeleteFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelAdvancedFilePermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PanelFilePermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelFilePath As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFilePath As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents DialogLinkButtonBrowseFilePath As SolneZa.SDK.Web.UI.DialogLinkButton
        Protected WithEvents RequiredFieldValidatorFilePathPath As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelFilePathPermissions As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListFilePathPermissionsMode As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents CheckBoxFilePathPermissionRead As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePathPermissionWrite As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePathPermissionDelete As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents RadTreeViewVirtualDirectories As Telerik.Web.UI.RadTreeView
        Protected WithEvents PanelLeft As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents DropDownListDefaultPermissionsMode As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents CheckBoxPermissionRead As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionWrite As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionDelete As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxSkipSecOnDirListDefaultBasic As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelBasicPermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents CheckBoxPermissionReadFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionWriteFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionRenameFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionDeleteFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionListDirectories As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionCreateDirectories As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionRenameDirectories As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionDeleteDirectories As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxSkipSecOnDirListDefaultAdv As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelAdvancedPermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PanelPermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelFileNames As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFileNames As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorFileNames As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelFilePermissions As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListFileNamePermissionsMode As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents CheckBoxFilePermissionRead As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePermissionWrite As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePermissionDelete As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelBasicFilePermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents CheckBoxFilePermissionReadFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelBasicFilePathPermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents CheckBoxFilePathPermissionReadFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePathPermissionWriteFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePathPermissionRenameFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePathPermissionDeleteFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelAdvancedFilePathPermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PanelFilePathPermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label
        Protected WithEvents Servers1 As ASP.interface_base_usercontrols_objectselection_servers_ascx
        Protected WithEvents TRServerList As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelVirtualDirectoryName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxVirtualDirectoryName As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TRVirtualDirectoryName As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelPhysicalPath As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPhysicalPath As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents DialogLinkButtonPhysicalRoot As SolneZa.SDK.Web.UI.DialogLinkButton
        Protected WithEvents LabelDefaultPermissions As SolneZa.SDK.Web.UI.Label


        Private Const NewVirtualDirectory As String = "__NEWVIRTUALDIR"
        Private Shared ReadOnly NewPermissionNodes As New Dictionary(Of String, PermissionType) From {
            {"__NEWBYNAME", PermissionType.File}, {"__NEWBYFILEPATH", PermissionType.FilePath}, {"__NEWBYSUBDIR", PermissionType.SubDirectoryPath}}

        ''' <summary>
        ''' The virtual directories edited here, each with its default permissions and the
        ''' permissions by file name, file path and subdirectory (AdditionalPermissions). The page
        ''' that holds this control loads and stores them (e.g. a user's folder redirects).
        ''' </summary>
        Public Property VirtualDirectories As List(Of VirtualDirectorySecurity)
            Get
                If ViewState("VirtualDirectories") Is Nothing Then ViewState("VirtualDirectories") = New List(Of VirtualDirectorySecurity)
                Return CType(ViewState("VirtualDirectories"), List(Of VirtualDirectorySecurity))
            End Get
            Set(value As List(Of VirtualDirectorySecurity))
                ViewState("VirtualDirectories") = value
            End Set
        End Property

        ''' <summary>
        ''' The server the virtual directories belong to.
        ''' </summary>
        Public Property ServerId As Integer
            Get
                Return If(ViewState("ServerId") Is Nothing, SolneZa.SDK.MonitorConfiguration.ThisServerId, CInt(ViewState("ServerId")))
            End Get
            Set(value As Integer)
                ViewState("ServerId") = value
            End Set
        End Property

        ''' <summary>
        ''' The tree node being edited: __NEWVIRTUALDIR, "dir", "dir:__NEWBY…" or "dir:permission".
        ''' </summary>
        Protected Property SelectedNode As String
            Get
                Return If(CStr(ViewState("SelectedNode")), NewVirtualDirectory)
            End Get
            Set(value As String)
                ViewState("SelectedNode") = value
            End Set
        End Property

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
            AddHandler RadTreeViewVirtualDirectories.NodeClick, AddressOf TreeNodeClick
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                FillModes()
                BindTree()
                ShowNode(NewVirtualDirectory)
            End If
        End Sub

        Private Sub TreeNodeClick(sender As Object, e As Telerik.Web.UI.RadTreeNodeEventArgs)
            ShowNode(e.Node.Value)
        End Sub

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            Try
                Select Case e.Item.Value
                    Case "save"
                        Page.Validate()
                        If Not Page.IsValid Then Return
                        ShowNode(SaveNode())
                    Case "delete"
                        DeleteNode()
                        ShowNode(NewVirtualDirectory)
                End Select
                BindTree()
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex)
            End Try
        End Sub

        Private Sub ModeChanged(sender As Object, e As EventArgs) Handles DropDownListDefaultPermissionsMode.SelectedIndexChanged,
            DropDownListFileNamePermissionsMode.SelectedIndexChanged, DropDownListFilePathPermissionsMode.SelectedIndexChanged,
            DropDownListSubDirectoryPathPermissionsMode.SelectedIndexChanged
            ShowModePanels()
        End Sub

        Protected Sub FillModes()
            For Each list In {DropDownListDefaultPermissionsMode, DropDownListFileNamePermissionsMode, DropDownListFilePathPermissionsMode, DropDownListSubDirectoryPathPermissionsMode}
                list.Items.Clear()
                list.Items.Add(New ListItem(PermissionMode.Basic.ToString(), PermissionMode.Basic.ToString()))
                list.Items.Add(New ListItem(PermissionMode.Advanced.ToString(), PermissionMode.Advanced.ToString()))
            Next
        End Sub

        ''' <summary>
        ''' The tree: a node per virtual directory, under it a node per extra permission and the
        ''' nodes that add one.
        ''' </summary>
        Protected Sub BindTree()
            Dim tree = RadTreeViewVirtualDirectories
            tree.Nodes.Clear()
            tree.Nodes.Add(New Telerik.Web.UI.RadTreeNode With {.Text = "New virtual directory", .Value = NewVirtualDirectory})
            For i As Integer = 0 To VirtualDirectories.Count - 1
                Dim directory = VirtualDirectories(i)
                Dim node As New Telerik.Web.UI.RadTreeNode With {.Text = directory.VirtualDirectoryName, .Value = i.ToString(), .Expanded = True}
                tree.Nodes.Add(node)
                If directory.AdditionalPermissions IsNot Nothing Then
                    For j As Integer = 0 To directory.AdditionalPermissions.Length - 1
                        node.Nodes.Add(New Telerik.Web.UI.RadTreeNode With {.Text = directory.AdditionalPermissions(j).Filters, .Value = i & ":" & j})
                    Next
                End If
                For Each add In NewPermissionNodes
                    node.Nodes.Add(New Telerik.Web.UI.RadTreeNode With {.Text = add.Value.ToString(), .Value = i & ":" & add.Key})
                Next
            Next
        End Sub

        ''' <summary>
        ''' Shows the panel of the node and the values of what it stands for.
        ''' </summary>
        Protected Sub ShowNode(value As String)
            SelectedNode = value
            Dim directory As VirtualDirectorySecurity = Nothing, extra As VirtualDirectorySecurity = Nothing
            Dim type As PermissionType = ResolveNode(value, directory, extra)
            PanelPermissionsByDefault.Visible = type = PermissionType.Root
            PanelPermissionsByFile.Visible = type = PermissionType.File
            PanelPermissionsByFilePath.Visible = type = PermissionType.FilePath
            PanelPermissionsBySubDirectory.Visible = type = PermissionType.SubDirectoryPath
            Dim shown As VirtualDirectorySecurity = If(type = PermissionType.Root, directory, extra)
            Dim filters As String = If(shown Is Nothing, String.Empty, shown.Filters)
            Dim mode As PermissionMode = If(shown Is Nothing, PermissionMode.Basic, shown.PermissionMode)
            Dim permissions As Permission = If(shown Is Nothing, Permission.None, shown.Permissions)
            Select Case type
                Case PermissionType.Root
                    TextBoxVirtualDirectoryName.Text = If(directory Is Nothing, String.Empty, directory.VirtualDirectoryName)
                    TextBoxPhysicalPath.Text = If(directory Is Nothing, String.Empty, directory.RootPhysicalPath)
                Case PermissionType.File
                    TextBoxFileNames.Text = filters
                Case PermissionType.FilePath
                    TextBoxFilePath.Text = filters
                Case PermissionType.SubDirectoryPath
                    TextBoxSubDirectoryPath.Text = filters
            End Select
            ModeList(type).SelectedValue = mode.ToString()
            For Each box In PermissionBoxes(type, mode)
                box.Key.Checked = (permissions And box.Value) = box.Value
            Next
            ShowModePanels()
        End Sub

        ''' <summary>
        ''' Stores the values shown into the virtual directory (or extra permission) of the selected
        ''' node, adding it where the node is a "new" one; returns the node it is now shown under.
        ''' </summary>
        Protected Function SaveNode() As String
            Dim directory As VirtualDirectorySecurity = Nothing, extra As VirtualDirectorySecurity = Nothing
            Dim type As PermissionType = ResolveNode(SelectedNode, directory, extra)
            If type = PermissionType.Root Then
                If directory Is Nothing Then
                    directory = New VirtualDirectorySecurity With {.PermissionType = PermissionType.Root, .ServerId = ServerId}
                    VirtualDirectories.Add(directory)
                End If
                directory.VirtualDirectoryName = TextBoxVirtualDirectoryName.Text.Trim()
                directory.RootPhysicalPath = TextBoxPhysicalPath.Text.Trim()
                ReadPermissions(type, directory)
                Return VirtualDirectories.IndexOf(directory).ToString()
            End If
            If extra Is Nothing Then
                extra = New VirtualDirectorySecurity With {.PermissionType = type, .ServerId = directory.ServerId, .VirtualDirectoryName = directory.VirtualDirectoryName}
                directory.AdditionalPermissions = If(directory.AdditionalPermissions, New VirtualDirectorySecurity() {}).Concat({extra}).ToArray()
            End If
            Select Case type
                Case PermissionType.File
                    extra.Filters = TextBoxFileNames.Text.Trim()
                Case PermissionType.FilePath
                    extra.Filters = TextBoxFilePath.Text.Trim()
                Case PermissionType.SubDirectoryPath
                    extra.Filters = TextBoxSubDirectoryPath.Text.Trim()
            End Select
            ReadPermissions(type, extra)
            Return VirtualDirectories.IndexOf(directory) & ":" & Array.IndexOf(directory.AdditionalPermissions, extra)
        End Function

        ''' <summary>
        ''' Removes the virtual directory or extra permission of the selected node.
        ''' </summary>
        Protected Sub DeleteNode()
            Dim directory As VirtualDirectorySecurity = Nothing, extra As VirtualDirectorySecurity = Nothing
            Dim type As PermissionType = ResolveNode(SelectedNode, directory, extra)
            If type = PermissionType.Root Then
                If directory IsNot Nothing Then VirtualDirectories.Remove(directory)
            ElseIf extra IsNot Nothing Then
                directory.AdditionalPermissions = directory.AdditionalPermissions.Where(Function(p) p IsNot extra).ToArray()
            End If
        End Sub

        Private Function ResolveNode(value As String, ByRef directory As VirtualDirectorySecurity, ByRef extra As VirtualDirectorySecurity) As PermissionType
            If value = NewVirtualDirectory Then Return PermissionType.Root
            Dim parts As String() = value.Split(":"c)
            directory = VirtualDirectories(CInt(parts(0)))
            If parts.Length = 1 Then Return PermissionType.Root
            If NewPermissionNodes.ContainsKey(parts(1)) Then Return NewPermissionNodes(parts(1))
            extra = directory.AdditionalPermissions(CInt(parts(1)))
            Return extra.PermissionType
        End Function

        Private Sub ReadPermissions(type As PermissionType, target As VirtualDirectorySecurity)
            target.PermissionMode = CType([Enum].Parse(GetType(PermissionMode), ModeList(type).SelectedValue), PermissionMode)
            Dim permissions As Permission = 0
            For Each box In PermissionBoxes(type, target.PermissionMode)
                If box.Key.Checked Then permissions = permissions Or box.Value
            Next
            target.Permissions = If(permissions = 0, Permission.None, permissions)
        End Sub

        Private Sub ShowModePanels()
            PanelBasicPermissions.Visible = DropDownListDefaultPermissionsMode.SelectedValue <> PermissionMode.Advanced.ToString()
            PanelAdvancedPermissions.Visible = Not PanelBasicPermissions.Visible
            PanelBasicFilePermissions.Visible = DropDownListFileNamePermissionsMode.SelectedValue <> PermissionMode.Advanced.ToString()
            PanelAdvancedFilePermissions.Visible = Not PanelBasicFilePermissions.Visible
            PanelBasicFilePathPermissions.Visible = DropDownListFilePathPermissionsMode.SelectedValue <> PermissionMode.Advanced.ToString()
            PanelAdvancedFilePathPermissions.Visible = Not PanelBasicFilePathPermissions.Visible
            PanelAdvancedSubDirectoryPathPermissions.Visible = DropDownListSubDirectoryPathPermissionsMode.SelectedValue = PermissionMode.Advanced.ToString()
            If PanelBasicSubDirectoryPermissions IsNot Nothing Then PanelBasicSubDirectoryPermissions.Visible = Not PanelAdvancedSubDirectoryPathPermissions.Visible
        End Sub

        Private Function ModeList(type As PermissionType) As SolneZa.SDK.Web.UI.DropDownList
            Select Case type
                Case PermissionType.File
                    Return DropDownListFileNamePermissionsMode
                Case PermissionType.FilePath
                    Return DropDownListFilePathPermissionsMode
                Case PermissionType.SubDirectoryPath
                    Return DropDownListSubDirectoryPathPermissionsMode
                Case Else
                    Return DropDownListDefaultPermissionsMode
            End Select
        End Function

        ''' <summary>
        ''' The check boxes of a panel and the permission each one grants.
        ''' </summary>
        Private Function PermissionBoxes(type As PermissionType, mode As PermissionMode) As Dictionary(Of SolneZa.SDK.Web.UI.CheckBox, Permission)
            Dim advanced As Boolean = mode = PermissionMode.Advanced
            Select Case type
                Case PermissionType.File
                    If Not advanced Then Return New Dictionary(Of SolneZa.SDK.Web.UI.CheckBox, Permission) From {
                        {CheckBoxFilePermissionRead, Permission.ReadFile}, {CheckBoxFilePermissionWrite, Permission.WriteFile Or Permission.RenameFile}, {CheckBoxFilePermissionDelete, Permission.DeleteFile}}
                    Return New Dictionary(Of SolneZa.SDK.Web.UI.CheckBox, Permission) From {
                        {CheckBoxFilePermissionReadFiles, Permission.ReadFile}, {CheckBoxFilePermissionWriteFiles, Permission.WriteFile},
                        {CheckBoxFilePermissionRenameFiles, Permission.RenameFile}, {CheckBoxFilePermissionDeleteFiles, Permission.DeleteFile}}
                Case PermissionType.FilePath
                    If Not advanced Then Return New Dictionary(Of SolneZa.SDK.Web.UI.CheckBox, Permission) From {
                        {CheckBoxFilePathPermissionRead, Permission.ReadFile}, {CheckBoxFilePathPermissionWrite, Permission.WriteFile Or Permission.RenameFile}, {CheckBoxFilePathPermissionDelete, Permission.DeleteFile}}
                    Return New Dictionary(Of SolneZa.SDK.Web.UI.CheckBox, Permission) From {
                        {CheckBoxFilePathPermissionReadFiles, Permission.ReadFile}, {CheckBoxFilePathPermissionWriteFiles, Permission.WriteFile},
                        {CheckBoxFilePathPermissionRenameFiles, Permission.RenameFile}, {CheckBoxFilePathPermissionDeleteFiles, Permission.DeleteFile}}
                Case PermissionType.SubDirectoryPath
                    If Not advanced Then
                        ' The compiled class builds no basic subdirectory boxes; those present count.
                        Dim basic As New Dictionary(Of SolneZa.SDK.Web.UI.CheckBox, Permission)
                        If CheckBoxSubDirectoryPathPermissionBasic IsNot Nothing Then basic.Add(CheckBoxSubDirectoryPathPermissionBasic, Permission.Read)
                        If CheckBoxSkipSecOnDirList IsNot Nothing Then basic.Add(CheckBoxSkipSecOnDirList, Permission.SkipDirectoryListingSecurity)
                        Return basic
                    End If
                    Return New Dictionary(Of SolneZa.SDK.Web.UI.CheckBox, Permission) From {
                        {CheckBoxSubDirectoryPathPermissionWriteFiles, Permission.WriteFile}, {CheckBoxSubDirectoryPathPermissionRenameFiles, Permission.RenameFile},
                        {CheckBoxSubDirectoryPathPermissionDeleteFiles, Permission.DeleteFile}, {CheckBoxSubDirectoryPathPermissionListDirectories, Permission.ListDirectory},
                        {CheckBoxSubDirectoryPathPermissionCreateDirectories, Permission.CreateDirectory}, {CheckBoxSubDirectoryPathPermissionRenameDirectories, Permission.RenameDirectory},
                        {CheckBoxSubDirectoryPathPermissionDeleteDirectories, Permission.DeleteDirectory}, {CheckBoxSkipSecOnDirListAdv, Permission.SkipDirectoryListingSecurity}}
                Case Else
                    If Not advanced Then Return New Dictionary(Of SolneZa.SDK.Web.UI.CheckBox, Permission) From {
                        {CheckBoxPermissionRead, Permission.Read}, {CheckBoxPermissionWrite, Permission.Write}, {CheckBoxPermissionDelete, Permission.Delete},
                        {CheckBoxSkipSecOnDirListDefaultBasic, Permission.SkipDirectoryListingSecurity}}
                    Return New Dictionary(Of SolneZa.SDK.Web.UI.CheckBox, Permission) From {
                        {CheckBoxPermissionReadFiles, Permission.ReadFile}, {CheckBoxPermissionWriteFiles, Permission.WriteFile},
                        {CheckBoxPermissionRenameFiles, Permission.RenameFile}, {CheckBoxPermissionDeleteFiles, Permission.DeleteFile},
                        {CheckBoxPermissionListDirectories, Permission.ListDirectory}, {CheckBoxPermissionCreateDirectories, Permission.CreateDirectory},
                        {CheckBoxPermissionRenameDirectories, Permission.RenameDirectory}, {CheckBoxPermissionDeleteDirectories, Permission.DeleteDirectory},
                        {CheckBoxSkipSecOnDirListDefaultAdv, Permission.SkipDirectoryListingSecurity}}
            End Select
        End Function

    End Class
End Namespace
