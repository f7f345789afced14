Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web.References.FileSystem

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ObjectSelection/ServerFileSystemBrowser.ascx (ASP.interface_base_usercontrols_objectselection_serverfilesystembrowser_ascx): the
    ''' folders of the query string's server, read through its FileSystem web service: the root
    ''' first, a clicked folder's subfolders below it (hidden ones only while "show hidden" is on);
    ''' the folder clicked last is the selected value.
    ''' </summary>
    Public Class ServerFileSystemBrowser
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents HiddenFieldSelectedValue As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents CheckBoxShowHidden As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents t As Telerik.Web.UI.RadTreeView
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Public Property DisableHiddenFiles As Boolean

        ''' <summary>
        ''' The folder selected in the tree.
        ''' </summary>
        Public ReadOnly Property SelectedPath As String
            Get
                Return HiddenFieldSelectedValue.Value
            End Get
        End Property

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If Not IsPostBack Then LoadRoot(SolneZa.SDK.Objects.Server.GetSelectedServer())
        End Sub

        Private Sub CheckBoxShowHidden_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxShowHidden.CheckedChanged
            LoadRoot(SolneZa.SDK.Objects.Server.GetSelectedServer())
        End Sub

        Private Sub t_NodeClick(sender As Object, e As Telerik.Web.UI.RadTreeNodeEventArgs) Handles t.NodeClick
            HiddenFieldSelectedValue.Value = e.Node.Value
            Try
                LoadFolders(SolneZa.SDK.Objects.Server.GetSelectedServer(), e.Node)
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex)
            End Try
        End Sub

        Protected Sub LoadRoot(svr As Server)
            t.Nodes.Clear()
            If svr Is Nothing Then Return
            Try
                Dim root As String = svr.FileSystemService.GetFullPath(If(svr.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows, "\", "/"))
                Dim node As New Telerik.Web.UI.RadTreeNode() With {.Text = root, .Value = root}
                t.Nodes.Add(node)
                LoadFolders(svr, node)
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Puts the node's subfolders below it and opens it.
        ''' </summary>
        Protected Sub LoadFolders(svr As Server, node As Telerik.Web.UI.RadTreeNode)
            node.Nodes.Clear()
            Dim showHidden As Boolean = Not DisableHiddenFiles AndAlso CheckBoxShowHidden.Checked
            For Each folder As DirectoryInfo In svr.FileSystemService.GetDirectories(node.Value).OrderBy(Function(d) d.Name)
                If Not showHidden AndAlso (folder.Attributes And FileAttributes.Hidden) = FileAttributes.Hidden Then Continue For
                node.Nodes.Add(New Telerik.Web.UI.RadTreeNode() With {.Text = folder.Name, .Value = folder.FullName})
            Next
            node.Expanded = True
        End Sub

    End Class
End Namespace
