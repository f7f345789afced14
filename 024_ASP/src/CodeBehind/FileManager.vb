Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/FileManager/FileManager.ascx (ASP.interface_base_usercontrols_filemanager_filemanager_ascx): lists, edits, renames, downloads and
    ''' deletes files of a server's folder (RootDirectory) through the server's FileSystem web service (179 client);
    ''' a path outside RootDirectory is refused. What the game's file manager settings (FileManagerSettings)
    ''' turn off is neither offered nor done.
    ''' </summary>
    Public Class FileManager
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents HiddenFieldNodeValue As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents FolderBrowser As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPaneLeft As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitBar1 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents UnSelectableItems As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents HiddenFieldRename As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents FolderContents As SolneZa.SDK.Web.UI.RadGrid
        Protected WithEvents TextBoxEditor As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PanelContents As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadPaneRight As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitter1 As Telerik.Web.UI.RadSplitter
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

        ''' <summary>
        ''' The folder the user may work in (e.g. a service's root); nothing outside it is reached.
        ''' </summary>
        Public Property RootDirectory As String
            Get
                Return CStr(ViewState("RootDirectory"))
            End Get
            Set(value As String)
                ViewState("RootDirectory") = value
            End Set
        End Property

        ''' <summary>
        ''' The folder shown, the root until the user opens another.
        ''' </summary>
        Public Property CurrentDirectory As String
            Get
                Return If(CStr(ViewState("CurrentDirectory")), RootDirectory)
            End Get
            Set(value As String)
                ViewState("CurrentDirectory") = value
            End Set
        End Property

        Private _selectedServer As Server

        ''' <summary>
        ''' The server whose file system is shown: the one set, else the query string's serverId.
        ''' </summary>
        Public Property SelectedServer As Server
            Get
                If _selectedServer Is Nothing Then
                    If ViewState("ServerId") IsNot Nothing Then
                        _selectedServer = SolneZa.SDK.Objects.Server.GetServerFromCache(CInt(ViewState("ServerId")))
                    Else
                        _selectedServer = SolneZa.SDK.Objects.Server.GetSelectedServer()
                    End If
                End If
                Return _selectedServer
            End Get
            Set(value As Server)
                _selectedServer = value
                ViewState("ServerId") = value.ServerId
            End Set
        End Property

        Private _settings As SolneZa.SDK.Database.XmlField

        ''' <summary>
        ''' The file manager settings of the game of the query string's service (srvid); none, so
        ''' nothing turned off, for a folder that is not a game service's.
        ''' </summary>
        Protected ReadOnly Property Settings As SolneZa.SDK.Database.XmlField
            Get
                If _settings Is Nothing Then
                    _settings = New SolneZa.SDK.Database.XmlField()
                    Dim svc As Service = Service.GetSelectedService()
                    If svc IsNot Nothing Then
                        Dim gameService As New SolneZa.GameHosting.SDK.Objects.Service(svc.ServiceId)
                        If gameService.GameId > 0 Then _settings = gameService.Game.GetModuleSettings(FileManagerSettings.ConfigurationKey)
                    End If
                End If
                Return _settings
            End Get
        End Property

        Private Function IsEnabled(setting As String) As Boolean
            Return CBool(Settings.GetValue(setting, True))
        End Function

        ''' <summary>Refuses what the settings turn off.</summary>
        Private Sub Demand(allowed As Boolean)
            If Not allowed Then Throw New Security.SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
        End Sub

        Protected ReadOnly Property FileSystem As SolneZa.SDK.Web.References.FileSystem.FileSystem
            Get
                Return SelectedServer.FileSystemService
            End Get
        End Property

        Private ReadOnly Property Separator As Char
            Get
                Return If(RootDirectory.Contains("\"), "\"c, "/"c)
            End Get
        End Property

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
        End Sub

        ''' <summary>
        ''' Save writes the file open in the editor (HiddenFieldNodeValue); Delete removes the rows
        ''' checked in the folder's grid.
        ''' </summary>
        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            Try
                Select Case e.Item.Value
                    Case "save"
                        If HiddenFieldNodeValue.Value <> String.Empty Then SaveText(HiddenFieldNodeValue.Value, TextBoxEditor.Text)
                    Case "delete"
                        For Each item As Telerik.Web.UI.GridDataItem In FolderContents.Items
                            Dim selected = TryCast(item.FindControl("SelectCheckBox"), System.Web.UI.WebControls.CheckBox)
                            If selected IsNot Nothing AndAlso selected.Checked Then Delete(CStr(item.GetDataKeyValue("FullName")))
                        Next
                        ListFolder()
                End Select
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex)
            End Try
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            ' Without a root set by the page, the query string's service (srvid) gives its folder.
            If String.IsNullOrEmpty(RootDirectory) Then
                Dim svc As Service = Service.GetSelectedService()
                If svc IsNot Nothing Then
                    RootDirectory = svc.RootDirectory
                    SelectedServer = SolneZa.SDK.Objects.Server.GetServerFromCache(svc.ServerId)
                End If
            End If
            If Not IsPostBack AndAlso Not String.IsNullOrEmpty(RootDirectory) Then ListFolder()
        End Sub

        ''' <summary>
        ''' The full path of <paramref name="path"/> (relative to the folder shown, or full); a path
        ''' that leads outside the root directory is refused.
        ''' </summary>
        Protected Function ResolvePath(path As String) As String
            Dim sep As Char = Separator
            Dim root As String = RootDirectory.TrimEnd(sep)
            Dim full As String = path.Replace("/"c, sep).Replace("\"c, sep)
            If Not (full.StartsWith(sep) OrElse (full.Length > 1 AndAlso full(1) = ":"c)) Then full = CurrentDirectory.TrimEnd(sep) & sep & full
            Dim parts As New List(Of String)
            For Each part As String In full.Split(sep)
                If part = ".." Then
                    If parts.Count > 1 Then parts.RemoveAt(parts.Count - 1)
                ElseIf part <> "." AndAlso (part <> String.Empty OrElse parts.Count = 0) Then
                    parts.Add(part)
                End If
            Next
            full = String.Join(sep, parts)
            Dim comparison As StringComparison = If(sep = "\"c, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal)
            If Not (String.Equals(full, root, comparison) OrElse full.StartsWith(root & sep, comparison)) Then
                Throw New Security.SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_PathIsNotValid)
            End If
            Return full
        End Function

        ''' <summary>
        ''' Shows the folders and files of the folder shown.
        ''' </summary>
        Protected Sub ListFolder()
            Dim folder As String = ResolvePath(CurrentDirectory)
            Dim items As New List(Of Object)
            items.AddRange(FileSystem.GetDirectories(folder))
            items.AddRange(FileSystem.GetFiles(folder))
            FolderContents.MasterTableView.DataKeyNames = {"FullName"}
            FolderContents.DataSource = items
            FolderContents.DataBind()
        End Sub

        Protected Sub CreateFolder(name As String)
            FileSystem.CreateDirectory(ResolvePath(name))
        End Sub

        Protected Sub Upload(name As String, contents As Byte())
            Demand(IsEnabled("EnableUploads"))
            FileSystem.CreateBinary(ResolvePath(name), contents, False)
        End Sub

        ''' <summary>
        ''' The text of a file the settings let the editor open: one of the editable extensions
        ''' (e.g. *.cfg;*.txt; none given: any) and within the editable size in KB (0: none).
        ''' </summary>
        Protected Function ReadText(name As String) As String
            Dim path As String = ResolvePath(name)
            Dim extensions As String = CStr(Settings.GetValue("EditExtensions", String.Empty))
            Demand(extensions = String.Empty OrElse extensions.Split(";"c).Any(Function(pattern) pattern.Trim() <> String.Empty AndAlso LCase(path) Like "*" & LCase(pattern.Trim())))
            Dim contents As Byte() = FileSystem.ReadFile(path)
            Dim maxSize As Object = Settings.GetValue("MaxEditableSize")
            Demand(maxSize Is Nothing OrElse (CDbl(maxSize) > 0 AndAlso contents.Length <= CDbl(maxSize) * 1024))
            Return Encoding.UTF8.GetString(contents)
        End Function

        Protected Sub SaveText(name As String, text As String)
            Dim contents As Byte() = Encoding.UTF8.GetBytes(text)
            If CBool(Settings.GetValue("WriteBom", False)) Then contents = Encoding.UTF8.GetPreamble().Concat(contents).ToArray()
            FileSystem.CreateBinary(ResolvePath(name), contents, False)
        End Sub

        Protected Sub Rename(name As String, newName As String)
            FileSystem.Move(RootDirectory, CurrentDirectory, {ResolvePath(name)}, {ResolvePath(newName)}, False, Nothing)
        End Sub

        Protected Sub Delete(name As String)
            Dim path As String = ResolvePath(name)
            If FileSystem.DirectoryExists(path) Then
                FileSystem.DeleteDirectory(path)
            Else
                FileSystem.DeleteFile(path)
            End If
        End Sub

        ''' <summary>
        ''' Compresses the files into an archive in the folder shown; returns the archive's name.
        ''' </summary>
        Protected Function Compress(names As IEnumerable(Of String)) As String
            Demand(IsEnabled("EnableCompression"))
            Return FileSystem.CompressFiles(RootDirectory, names.Select(Function(n) ResolvePath(n)).ToArray(), Nothing, CLng(Settings.GetValue("MaxCompressSize", 0)) * 1024)
        End Function

        Protected Sub Download(name As String)
            Demand(IsEnabled("EnableDownloads"))
            Dim path As String = ResolvePath(name)
            Response.Clear()
            Response.ContentType = "application/octet-stream"
            Response.AddHeader("Content-Disposition", "attachment; filename=""" & path.Substring(path.LastIndexOf(Separator) + 1) & """")
            Response.BinaryWrite(FileSystem.ReadBinary(path))
            Response.End()
        End Sub

        ''' <summary>
        ''' Runs a grid row's command (its CommandName; CommandArgument is the item's path).
        ''' </summary>
        Private Sub RunCommand(commandName As String, argument As String)
            Try
                Select Case commandName
                    Case "ChangeDir"
                        CurrentDirectory = ResolvePath(argument)
                        ListFolder()
                    Case "EditFile"
                        HiddenFieldNodeValue.Value = ResolvePath(argument)
                        TextBoxEditor.Text = ReadText(argument)
                    Case "Rename"
                        ViewState("RenameSource") = argument
                    Case "RenameApply"
                        ' The new name is the one typed into the row (HiddenFieldRename).
                        Rename(CStr(ViewState("RenameSource")), HiddenFieldRename.Value)
                        ListFolder()
                    Case "Download"
                        Download(argument)
                End Select
            Catch ex As Threading.ThreadAbortException
                Throw
            Catch ex As Exception
                If TabToolBar1 IsNot Nothing AndAlso TabToolBar1.Message IsNot Nothing Then TabToolBar1.Message.ShowErrorMessage(ex)
            End Try
        End Sub

        Protected ReadOnly Property Message_Rename As String
            Get
                Return GetLocalResourceMessage("Message_Rename")
            End Get
        End Property

        Protected ReadOnly Property ToolTip_Download As String
            Get
                Return GetLocalResourceMessage("ToolTip_Download")
            End Get
        End Property

        Protected ReadOnly Property ToolTip_Edit As String
            Get
                Return GetLocalResourceMessage("ToolTip_Edit")
            End Get
        End Property

        Protected ReadOnly Property ToolTip_Extract As String
            Get
                Return GetLocalResourceMessage("ToolTip_Extract")
            End Get
        End Property

        Protected ReadOnly Property ToolTip_Favorite As String
            Get
                Return GetLocalResourceMessage("ToolTip_Favorite")
            End Get
        End Property

        Protected ReadOnly Property ToolTip_RemoveFavorite As String
            Get
                Return GetLocalResourceMessage("ToolTip_RemoveFavorite")
            End Get
        End Property

        Protected ReadOnly Property ToolTip_Rename As String
            Get
                Return GetLocalResourceMessage("ToolTip_Rename")
            End Get
        End Property

        Protected Sub GridImageButtonClick(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs)
            RunCommand(CType(sender, IButtonControl).CommandName, CType(sender, IButtonControl).CommandArgument)
        End Sub

        Protected Sub GridLinkButtonClick(ByVal sender As Object, ByVal e As EventArgs)
            RunCommand(CType(sender, IButtonControl).CommandName, CType(sender, IButtonControl).CommandArgument)
        End Sub

        Protected Sub GridLinkButtonLoad(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

        ''' <summary>
        ''' A row's edit, download and extract buttons show only where the settings allow them.
        ''' </summary>
        Protected Sub ImageButtonActionLoad(ByVal sender As Object, ByVal e As EventArgs)
            Dim button As System.Web.UI.Control = CType(sender, System.Web.UI.Control)
            Select Case CType(sender, IButtonControl).CommandName
                Case "EditFile"
                    button.Visible = Not Settings.HasValue("MaxEditableSize") OrElse CDbl(Settings.GetValue("MaxEditableSize")) > 0
                Case "Download"
                    button.Visible = IsEnabled("EnableDownloads")
                Case "Extract"
                    button.Visible = IsEnabled("EnableDecompression")
            End Select
        End Sub

        Protected Sub ImageButtonProcessAction(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs)
            RunCommand(CType(sender, IButtonControl).CommandName, CType(sender, IButtonControl).CommandArgument)
        End Sub

        Protected Sub LinkButtonClick(ByVal sender As Object, ByVal e As EventArgs)
            RunCommand(CType(sender, IButtonControl).CommandName, CType(sender, IButtonControl).CommandArgument)
        End Sub

    End Class
End Namespace
