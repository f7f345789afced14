Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Remote

''' <summary>
''' The window's connection to the service manager: it fills the form's service list (one row per
''' service, its service id in Tag) and runs the toolbar's actions.
''' </summary>
Friend NotInheritable Class ServerConnection
    Private ReadOnly _form As MainForm
    Private _proxy As IServiceManagerProxy
    Private _working As Boolean

    Public Sub New(form As MainForm)
        _form = form
    End Sub

    Public Function GetServiceManagerService() As IServiceManagerProxy
        If _proxy Is Nothing Then _proxy = ServiceManager.GetInstance()
        Return _proxy
    End Function

    Public Function IsConnected() As Boolean
        Try
            CType(GetServiceManagerService(), IRemotingProxy).Ping()
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True when the connection's working state is the one asked for; GetWorkingStatus(False) is
    ''' True once no action runs.
    ''' </summary>
    Public Function GetWorkingStatus(working As Boolean) As Boolean
        Return _working = working
    End Function

    ''' <summary>
    ''' Lists every service of the service manager; returns how many there are.
    ''' </summary>
    Public Function LoadServices() As Integer
        Dim statuses As List(Of ServiceStatusInfo) = GetServiceManagerService().GetAllStatus()
        OnForm(Sub()
                   _form.ServerList.Items.Clear()
                   For Each status As ServiceStatusInfo In statuses
                       _form.ServerList.Items.Add(CreateRow(status))
                   Next
               End Sub)
        Return statuses.Count
    End Function

    Public Sub UpdateServiceList(serviceId As Integer)
        Dim status As ServiceStatusInfo = GetServiceManagerService().GetStatus(serviceId)
        OnForm(Sub()
                   For Each row As ListViewItem In _form.ServerList.Items
                       If CInt(row.Tag) = serviceId Then
                           _form.ServerList.Items(row.Index) = CreateRow(status)
                           Exit For
                       End If
                   Next
               End Sub)
    End Sub

    Public Sub StartService(serviceId As Integer)
        RunAction(Sub() GetServiceManagerService().Start(serviceId, "From SolneZaServiceBrowser", String.Empty, String.Empty))
    End Sub

    Public Sub StopService(serviceId As Integer)
        RunAction(Sub() GetServiceManagerService().Stop(serviceId, "From SolneZaServiceBrowser", String.Empty, String.Empty))
    End Sub

    Public Sub RestartService(serviceId As Integer)
        RunAction(Sub() GetServiceManagerService().Restart(serviceId, "From SolneZaServiceBrowser", String.Empty, String.Empty))
    End Sub

    ''' <summary>
    ''' Opens the service's console log with the program the system gives its file type.
    ''' </summary>
    Public Sub FollowProcessOutput(serviceId As Integer)
        Dim logFile As String = GetServiceManagerService().GetConsoleLogFile(serviceId)
        If String.IsNullOrEmpty(logFile) Then
            MessageBox.Show("This service writes no console log.", _form.Text)
        Else
            Process.Start(logFile)
        End If
    End Sub

    Private Sub RunAction(action As Action)
        _working = True
        Try
            action()
        Catch ex As Exception
            MessageBox.Show(ex.Message, _form.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            _working = False
        End Try
    End Sub

    Private Function CreateRow(status As ServiceStatusInfo) As ListViewItem
        Dim running As Boolean = status.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Running
        Dim row As New ListViewItem(CStr(status.ServiceId))
        row.Tag = status.ServiceId
        row.SubItems.Add(If(running, CStr(status.ProcessId), String.Empty))
        row.SubItems.Add(status.Owner)
        row.SubItems.Add(If(running, status.StartTime.ToString(), String.Empty))
        row.SubItems.Add(CStr(status.CpuLastSecond))
        row.SubItems.Add(CStr(status.MemoryLastSecond))
        Return row
    End Function

    ''' <summary>
    ''' LoadServers runs on its own thread, so the list is changed on the form's thread.
    ''' </summary>
    Private Sub OnForm(change As Action)
        If _form.InvokeRequired Then
            _form.Invoke(change)
        Else
            change()
        End If
    End Sub
End Class
