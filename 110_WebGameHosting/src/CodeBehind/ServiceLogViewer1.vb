''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceLogViewer.ascx (ASP.interface_gamehosting_usercontrols_servicelogviewer_ascx): the controls its compiled class assigns and the handlers it wires.
''' </summary>
Public Class ServiceLogViewer1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabServerLogs As Telerik.Web.UI.RadTab
    Protected WithEvents TabServiceLogs As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripLogs As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LogFiles As SolneZa.SDK.Web.UI.RadGrid
    Protected WithEvents PageViewServerLogs As Telerik.Web.UI.RadPageView
    Protected WithEvents ServiceFiles As SolneZa.SDK.Web.UI.RadGrid
    Protected WithEvents PageViewServiceLogs As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageLogs As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

    Protected ReadOnly Property Button_Download As String
        Get
            Return GetLocalResourceMessage("Button_Download")
        End Get
    End Property

    Protected ReadOnly Property Button_NewWindow As String
        Get
            Return GetLocalResourceMessage("Button_NewWindow")
        End Get
    End Property

    Protected ReadOnly Property Button_StreamFile As String
        Get
            Return GetLocalResourceMessage("Button_StreamFile")
        End Get
    End Property

    Private _service As SolneZa.GameHosting.SDK.Objects.Service

    Private ReadOnly Property Server As SolneZa.GameHosting.SDK.Objects.Server
        Get
            Return SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(_service.ServerId)
        End Get
    End Property

    Private ReadOnly Property ServiceFolder As String
        Get
            Return String.Format("{0}Services\{1}", Server.FileSystemDirectorySeparator, _service.ServiceId)
        End Get
    End Property

    ''' <summary>
    ''' Server logs are the files under the service's root whose extension the game's log viewer
    ''' lists (GeneralConfig.LogExtensions); service logs are the files of its service manager folder.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        _service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService()
        If _service Is Nothing OrElse Not _service.GeneralConfig.EnableLogViewer Then
            PanelContainer.Visible = False
            Return
        End If

        Dim extensions As String() = _service.GeneralConfig.LogExtensions.Split({","c, ";"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) "." & x.Trim().TrimStart("."c).ToLowerInvariant()).ToArray()
        Dim logs As New List(Of SolneZa.SDK.Web.References.FileSystem.FileInfo)
        AddFiles(_service.RootDirectory, extensions, logs, 3)
        LogFiles.DataSource = logs.OrderByDescending(Function(f) f.LastWriteTimeUtc).ToList()
        LogFiles.DataBind()

        Dim serviceLogs As New List(Of SolneZa.SDK.Web.References.FileSystem.FileInfo)
        If Server.FileSystemService.DirectoryExists(ServiceFolder) Then serviceLogs.AddRange(Server.FileSystemService.GetFiles(ServiceFolder))
        ServiceFiles.DataSource = serviceLogs
        ServiceFiles.DataBind()
    End Sub

    Private Sub AddFiles(folder As String, extensions As String(), files As List(Of SolneZa.SDK.Web.References.FileSystem.FileInfo), depth As Integer)
        If String.IsNullOrEmpty(folder) OrElse Not Server.FileSystemService.DirectoryExists(folder) Then Return
        files.AddRange(Server.FileSystemService.GetFiles(folder).Where(Function(f) extensions.Contains(f.Extension.ToLowerInvariant())))
        If depth = 0 Then Return
        For Each subFolder As SolneZa.SDK.Web.References.FileSystem.DirectoryInfo In Server.FileSystemService.GetDirectories(folder)
            AddFiles(subFolder.FullName, extensions, files, depth - 1)
        Next
    End Sub

    ''' <summary>
    ''' Download sends the file as an attachment; Stream and StreamNewWindow show its text in the
    ''' browser. Only files under the service's root or its service manager folder are sent.
    ''' </summary>
    Protected Sub GridLinkButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim button As System.Web.UI.WebControls.LinkButton = CType(sender, System.Web.UI.WebControls.LinkButton)
        Dim fileName As String = button.CommandArgument
        If fileName.Contains("..") OrElse Not (fileName.StartsWith(_service.RootDirectory, StringComparison.OrdinalIgnoreCase) OrElse fileName.StartsWith(ServiceFolder, StringComparison.OrdinalIgnoreCase)) Then Return

        Dim contents As Byte() = Server.FileSystemService.ReadFile(fileName)
        Response.Clear()
        If button.CommandName = "Download" Then
            Response.ContentType = "application/octet-stream"
            Response.AddHeader("Content-Disposition", String.Format("attachment; filename=""{0}""", IO.Path.GetFileName(fileName.Replace("\"c, "/"c))))
        Else
            Response.ContentType = "text/plain"
        End If
        Response.BinaryWrite(contents)
        Response.End()
    End Sub

    ''' <summary>StreamNewWindow opens its answer in a new window.</summary>
    Protected Sub GridLinkButtonLoad(ByVal sender As Object, ByVal e As EventArgs)
        Dim button As System.Web.UI.WebControls.LinkButton = CType(sender, System.Web.UI.WebControls.LinkButton)
        If button.CommandName = "StreamNewWindow" Then button.OnClientClick = "document.forms[0].target='_blank';setTimeout(function(){document.forms[0].target='';},500);"
    End Sub

End Class
