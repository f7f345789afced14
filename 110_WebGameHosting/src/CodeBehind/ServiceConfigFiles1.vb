''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceConfigFiles.ascx (ASP.interface_gamehosting_usercontrols_serviceconfigfiles_ascx): the controls its compiled class assigns and the handlers it wires.
''' </summary>
Public Class ServiceConfigFiles1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabConfigFiles As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripConfigFilesLines As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents GridConfigFiles As SolneZa.SDK.Web.UI.RadGrid
    Protected WithEvents PageViewConfigFiles As Telerik.Web.UI.RadPageView
    Protected WithEvents TextBoxEditor As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageViewTextEditor As Telerik.Web.UI.RadPageView
    Protected WithEvents FormViewer1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewConfigEditor As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageConfigFiles As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

    Protected ReadOnly Property Button_ConfigEditor As String
        Get
            Return GetLocalResourceMessage("Button_ConfigEditor")
        End Get
    End Property

    Protected ReadOnly Property Button_TextEditor As String
        Get
            Return GetLocalResourceMessage("Button_TextEditor")
        End Get
    End Property

    Private _service As SolneZa.GameHosting.SDK.Objects.Service

    ''' <summary>The config file open in the text editor (its FileId), kept across postbacks.</summary>
    Private Property EditedFileId As Integer
        Get
            Return CInt(If(ViewState("EditedFileId"), -1))
        End Get
        Set(value As Integer)
            ViewState("EditedFileId") = value
        End Set
    End Property

    Private ReadOnly Property Server As SolneZa.GameHosting.SDK.Objects.Server
        Get
            Return SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(_service.ServerId)
        End Get
    End Property

    ''' <summary>Lists the game's config files of the selected service (srvid); Save on the tool bar writes the edited file.</summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        _service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService()
        If _service Is Nothing Then
            PanelContainer.Visible = False
            Return
        End If
        AddHandler CType(TabToolBar1, Web.Base.TabToolBar).ToolBar.ButtonClick, AddressOf ToolBar_ButtonClick

        Dim files As New DataTable()
        For Each column As String In {"FileId", "IconImage", "DisplayName", "Description", "ShowTextEditor", "ShowConfigEditor", "GroupName"}
            files.Columns.Add(column, If(column.StartsWith("Show"), GetType(Boolean), If(column = "FileId", GetType(Integer), GetType(String))))
        Next
        For Each file As SolneZa.GameHosting.SDK.Objects.GameConfigFile In _service.Game.ConfigFiles
            ' The config editor needs the file's dynamic form; files are edited as text here.
            files.Rows.Add(file.FileId, String.Empty, If(file.HidePath, file.Description, file.RelativePath), file.Description, True, False, _service.Game.Name)
        Next
        GridConfigFiles.DataSource = files
        GridConfigFiles.DataBind()
    End Sub

    Private Function ConfigFilePath(fileId As Integer) As String
        Dim file As SolneZa.GameHosting.SDK.Objects.GameConfigFile = _service.Game.ConfigFiles.Cast(Of SolneZa.GameHosting.SDK.Objects.GameConfigFile)().First(Function(f) f.FileId = fileId)
        Return SolneZa.SDK.Misc.FileSystem.CombinePath(_service.RootDirectory, file.RelativePath, _service.OperatingSystem)
    End Function

    ''' <summary>TextEditor opens the file's text in the editor; a file not yet there opens empty.</summary>
    Protected Sub GridLinkButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim button As System.Web.UI.WebControls.LinkButton = CType(sender, System.Web.UI.WebControls.LinkButton)
        If button.CommandName <> "TextEditor" Then Return
        EditedFileId = CInt(button.CommandArgument)
        Dim path As String = ConfigFilePath(EditedFileId)
        TextBoxEditor.Text = If(Server.FileSystemService.FileExists(path), Text.Encoding.UTF8.GetString(Server.FileSystemService.ReadFile(path)), String.Empty)
        PageViewTextEditor.Selected = True
    End Sub

    Protected Sub GridLinkButtonLoad(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
        If e.Item.Value <> "save" OrElse EditedFileId < 0 Then Return
        Try
            Server.FileSystemService.CreateTextFile(ConfigFilePath(EditedFileId), Text.Encoding.UTF8.GetBytes(TextBoxEditor.Text))
            PageViewConfigFiles.Selected = True
            EditedFileId = -1
        Catch ex As Exception
            CType(TabToolBar1, Web.Base.TabToolBar).Message.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
