' Main window that lists server services and lets the user sort them, inspect one and start, stop
' or restart it. LoadServers fills the list through a ServerConnection on a worker thread, and the
' refresh button fills it again on the UI thread. Each list item's Tag holds the integer service
' id. The toolbar, double-click and selection handlers pass the first selected item's id to the
' connection. The sorted column is marked by a two-character arrow prefix written into its header
' text.
Imports SolneZa.SDK

Public Class MainForm

    ''' <summary>
    ''' Assigned only by LoadServers, which runs on the worker thread started in MainForm_Load;
    ''' every later handler uses this same connection.
    ''' </summary>
    Private _services As ServerConnection
    ''' <summary>
    ''' Header that currently carries the "▲ " or "▼ " prefix; its text is the only record of the
    ''' current sort direction.
    ''' </summary>
    Private _secColumnOrder As ColumnHeader
    ''' <summary>
    ''' Set to True on the first minimize; the shown code never resets it.
    ''' </summary>
    Private _minimized As Boolean

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Misc.Server.GetCurrentOperatingSystem() <> Objects.OperatingSystem.Windows Then
            StartButton.Visible = False
        End If
        WebHelpButton.Visible = False
        ' MainForm_Load returns before the services are listed, so the form shows while loading
        ' continues on this thread.
        Dim t As Threading.Thread = New Threading.Thread(AddressOf LoadServers)
        t.Start()
    End Sub

    Public Sub LoadServers()
        Dim start = New Stopwatch
        start.Start()
        _services = New ServerConnection(Me)
        Dim n As Integer = _services.LoadServices()
        start.Stop()
        Dim statusText As String = String.Format("Services found: {0} ({1} sec)", n,
            Math.Round(start.Elapsed.TotalSeconds, 3))
        ' LoadServers runs off the UI thread, so the label update is marshalled back with Invoke.
        Me.Invoke(New MethodInvoker(Sub() StatusLabel.Text = statusText))
    End Sub


    Private Sub ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ServerList.ColumnClick
        Dim clickedCol As ColumnHeader = ServerList.Columns(e.Column)
        Dim newSortOrder As SortOrder

        ' Example: clicking Name first gives "▲ Name" ascending, a second click gives "▼ Name",
        ' and a third gives "▲ Name" again; clicking another column always starts ascending.
        If _secColumnOrder Is Nothing Then
            newSortOrder = SortOrder.Ascending
        Else
            If clickedCol.Equals(_secColumnOrder) Then
                If _secColumnOrder.Text.StartsWith("▲ ") Then
                    newSortOrder = SortOrder.Descending
                Else
                    newSortOrder = SortOrder.Ascending
                End If
            Else
                newSortOrder = SortOrder.Ascending
            End If

            ' Removes exactly two characters, the arrow and its space, from the previously marked
            ' header before the marker moves to the clicked one.
            _secColumnOrder.Text = _secColumnOrder.Text.Substring(2)
        End If

        _secColumnOrder = clickedCol

        If newSortOrder = SortOrder.Ascending Then
            _secColumnOrder.Text = "▲ " & _secColumnOrder.Text
        Else
            _secColumnOrder.Text = "▼ " & _secColumnOrder.Text
        End If

        ' A new sorter takes the clicked column index and direction; Sort then reorders the items
        ' with it.
        ServerList.ListViewItemSorter = New ColumnSorter(e.Column, newSortOrder)
        ServerList.Sort()
    End Sub

    Private Sub ServerList_DoubleClick(sender As Object, e As EventArgs) Handles ServerList.DoubleClick
        ' Following process output happens only on Windows and only when an item is selected.
        If ServerList.SelectedItems.Count = 0 OrElse Misc.Server.GetCurrentOperatingSystem() <>
           Objects.OperatingSystem.Windows Then
            Return
        End If

        _services.FollowProcessOutput(CInt(ServerList.SelectedItems(0).Tag))
    End Sub

    Public Sub OnSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ServerList.SelectedIndexChanged
        ' Changes are ignored while another form is active or the connection is down, so no status
        ' query reaches the server then.
        If Form.ActiveForm IsNot Me OrElse Not _services.IsConnected() Then
            Return
        End If

        If ServerList.SelectedItems.Count <> 0 Then
            Dim status As Objects.ServiceStatusInfo = _services.GetServiceManagerService().GetStatus(CInt(ServerList.SelectedItems(0).Tag))
            If status.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running Then
                ' A running service shows its process id and start time; any other status, or no
                ' selection, restores the default caption.
                ToolLabel.Text = String.Format("PID: {0} (Started: {1})", status.ProcessId, status.StartTime)
            Else
                ToolLabel.Text = "FTP Server Log"
            End If
        Else
            ToolLabel.Text = "FTP Server Log"
        End If
    End Sub

#Region "Toolbar"
    Private Sub StopButton_Click(sender As Object, e As EventArgs) Handles StopButton.Click
        If ServerList.SelectedItems.Count <> 0 Then
            _services.StartService(CInt(ServerList.SelectedItems(0).Tag))
            ' Refreshes only the acted-on entry rather than reloading the whole list.
            _services.UpdateServiceList(CInt(ServerList.SelectedItems(0).Tag))
        End If
    End Sub

    Private Sub RestartButton_Click(sender As Object, e As EventArgs) Handles RestartButton.Click
        If ServerList.SelectedItems.Count <> 0 Then
            _services.RestartService(CInt(ServerList.SelectedItems(0).Tag))
            _services.UpdateServiceList(CInt(ServerList.SelectedItems(0).Tag))
        End If
    End Sub

    Private Sub SuspendButton_Click(sender As Object, e As EventArgs) Handles SuspendButton.Click
        If ServerList.SelectedItems.Count <> 0 Then
            _services.StopService(CInt(ServerList.SelectedItems(0).Tag))
            _services.UpdateServiceList(CInt(ServerList.SelectedItems(0).Tag))
        End If
    End Sub

    Private Sub StartButton_Click(sender As Object, e As EventArgs) Handles StartButton.Click
        If ServerList.SelectedItems.Count <> 0 Then
            _services.FollowProcessOutput(CInt(ServerList.SelectedItems(0).Tag))
        End If
    End Sub

    Private Sub WebHelpButton_Click(sender As Object, e As EventArgs) Handles WebHelpButton.Click
        Process.Start("https://www.vendor.example")
    End Sub

    Private Sub RefreshButton_Click(sender As Object, e As EventArgs) Handles RefreshButton.Click
        Dim start = New Stopwatch
        start.Start()

        ' Unlike the startup load, this reload runs on the UI thread, so the wait cursor covers
        ' the blocking call.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        For i As Integer = 0 To ServerList.Items.Count - 1
            ' The images of each item's image list are cleared before the items themselves are
            ' removed.
            ServerList.Items(i).ImageList.Images.Clear()
        Next
        ServerList.Items.Clear()

        Dim n As Integer = _services.LoadServices()


        Windows.Forms.Cursor.Current = Cursors.Default
        start.Stop()
        ' Set directly because this handler already runs on the UI thread.
        StatusLabel.Text = String.Format("Services found: {0} ({1} sec)", n,
            Math.Round(start.Elapsed.TotalSeconds, 3))
    End Sub

#End Region

#Region "Browser Window"

    Private Sub TrayIcon_BalloonTipClicked(sender As Object, e As EventArgs) Handles TrayIcon.BalloonTipClicked
        OpenBrowserWindow(sender, e)
    End Sub

    Private Sub OpenBrowserWindow(sender As Object, e As EventArgs) Handles TrayIcon.Click
        Dim currentOs As Objects.OperatingSystem = Misc.Server.GetCurrentOperatingSystem()

        ' Clicking the tray icon or its balloon restores the window from minimized and brings it
        ' to the front.
        WindowState = FormWindowState.Normal
        Activate()
    End Sub

    Private Sub MainForm_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        If WindowState = FormWindowState.Minimized Then
            If Not _minimized Then
                Misc.Server.GetCurrentOperatingSystem()
                _minimized = True
            End If

            Misc.Server.GetCurrentOperatingSystem()
        End If
    End Sub

#End Region

#Region "Help Menu"

    Private Sub AboutMenuItem_Click(sender As Object, e As EventArgs) Handles AboutMenuItem.Click
        ' The version text comes from Utility.GetSolneZaVersion and appears on the line after the
        ' caption.
        MsgBox(
            String.Format("About: {0}{1}", Environment.NewLine, Utility.GetSolneZaVersion()),
            MsgBoxStyle.Information, "About")
    End Sub

    Private Sub ExitMenuItem_Click(sender As Object, e As EventArgs) Handles ExitMenuItem.Click
        ' Application.Exit closes every open form and ends the message loop.
        Application.Exit()
    End Sub

    Private Sub WebsiteMenuItem_Click(sender As Object, e As EventArgs) Handles WebsiteMenuItem.Click
        Process.Start("https://help.vendor.example")
    End Sub
#End Region


End Class
