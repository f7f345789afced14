' A modal form that can be closed only through CloseButton, and which watches the server
' connection in the background after it loads. On load a timer starts; its first tick starts a
' worker thread that checks the connection every 500 ms until operationStarted is True or
' GetWorkingStatus(False) returns True.
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects

Friend NotInheritable Class CountdownDialog
    Private operationStarted As Boolean
    Public AllowClose As Boolean

    Private service As ServerConnection

    Public Sub New(ByVal status As ServerConnection)
        InitializeComponent()
        service = status
    End Sub

    Private Sub EventHandlers_Exit(sender As Object, e As EventArgs) Handles CloseButton.Click
        ' AllowClose is set before Close so that CountdownDialog_FormClosing lets this close
        ' through; the End statement that follows then terminates the whole application.
        AllowClose = True
        Me.Close()
        End
    End Sub

    Private Sub CountdownDialog_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Not AllowClose AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub CountdownDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CountdownTimer.Start()
    End Sub

    Private Sub CountdownTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles CountdownTimer.Tick
        ' Stopping the timer inside its own Tick makes the tick run once, so only one polling
        ' thread is started.
        Me.CountdownTimer.Stop()
        Dim thread As New Threading.Thread(AddressOf DoWork)
        thread.Start()
    End Sub

    Private Sub DoWork()
        Do
            Threading.Thread.Sleep(500)
        Loop While Not Me.operationStarted AndAlso Not Me.service.GetWorkingStatus(False)
    End Sub

End Class
