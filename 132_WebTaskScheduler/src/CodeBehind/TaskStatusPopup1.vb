Imports System.Web.Script.Serialization
Imports SolneZa.SDK.Objects
Imports SolneZa.TaskScheduler.ModuleApi
Imports SolneZa.TaskScheduler.SDK.Objects

''' <summary>
''' Code-behind of ~/Interface/TaskScheduler/UserControls/TaskStatusPopup.ascx: the user control
''' its designer part declares the controls of. TaskStatusPopup.aspx holds one. It shows the task
''' that the query string's taskid names, its running step and that step's last log line, refreshed
''' by the timer, and starts or cancels the task on the XmlHttp call its Start and Cancel buttons send.
''' </summary>
Partial Public Class TaskStatusPopup1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Private _task As Task

    ''' <summary>The task the query string's taskid names.</summary>
    Protected ReadOnly Property SelectedTask As Task
        Get
            If _task Is Nothing Then
                _task = New Task(Integer.Parse(HttpContext.Current.Request.QueryString("taskid")))
            End If
            Return _task
        End Get
    End Property

    Protected ReadOnly Property Message_TaskInfo As String
        Get
            Return HttpUtility.JavaScriptStringEncode(SelectedTask.Name)
        End Get
    End Property

    ''' <summary>The steps of the task with their status, for the Info dialog.</summary>
    Protected ReadOnly Property Message_TaskInfoHtml As String
        Get
            Dim html As New System.Text.StringBuilder()
            For Each taskStep As TaskStep In TaskStep.GetTaskSteps(SelectedTask.TaskId)
                html.AppendFormat("<div>{0}: {1}</div>", HttpUtility.HtmlEncode(taskStep.Name), taskStep.Status)
            Next
            Return HttpUtility.JavaScriptStringEncode(html.ToString())
        End Get
    End Property

    Private Sub TaskStatusPopup_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not IsPostBack Then
            HiddenFieldInitialStatus.Value = SelectedTask.Status.ToString()
        End If
        ButtonStart.OnClientClick = "Start(); return false;"
        ButtonCancel.OnClientClick = "Cancel(); return false;"
        ShowStatus()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ShowStatus()
    End Sub

    ''' <summary>Runs the Start or Cancel that the buttons' script sends, then shows the new status.</summary>
    Private Sub XmlHttpPanel1_XmlHttpCallBack(sender As Object, e As SolneZa.SDK.Web.UI.XmlHttpPanelEventArgs) Handles XmlHttpPanel1.XmlHttpCallBack
        Dim values = New JavaScriptSerializer().Deserialize(Of Dictionary(Of String, String))(e.Value)
        Select Case values("Action")
            Case "Start"
                SelectedTask.Start()
                HiddenFieldXmlHttpStatus.Value = "Starting"
            Case "Cancel"
                SelectedTask.Cancel()
                HiddenFieldXmlHttpStatus.Value = "Canceling"
        End Select
        ShowStatus()
    End Sub

    ''' <summary>
    ''' Shows the running step (else the last one that ran, else the first), its position, last log
    ''' line and progress; Start is offered while the task does not run or wait, Cancel while it does,
    ''' and the timer stops once it has ended.
    ''' </summary>
    Protected Sub ShowStatus()
        Dim current As Task = SelectedTask
        LabelTask.Visible = True
        LabelTaskName.Visible = True
        LabelTaskName.Text = HttpUtility.HtmlEncode(current.Name)

        Dim steps As ObjectList = TaskStep.GetTaskSteps(current.TaskId)
        Dim shown As TaskStep = Nothing
        Dim position As Integer = 0
        For i As Integer = 0 To steps.Count - 1
            Dim candidate As TaskStep = CType(steps(i), TaskStep)
            If shown Is Nothing OrElse candidate.Status <> StepStatus.NotExecuted Then
                shown = candidate
                position = i + 1
            End If
            If candidate.Status = StepStatus.Executing Then Exit For
        Next
        If shown IsNot Nothing Then
            LabelStepName.Text = HttpUtility.HtmlEncode(shown.Name)
            LabelStepCount.Text = String.Format("({0}/{1})", position, steps.Count)
            LabelStepAction.Text = HttpUtility.HtmlEncode(shown.LastLogItem)
            LabelStepProgressPercent.Text = shown.Progress & "%"
        End If

        Dim running As Boolean = current.Status = TaskStatus.Executing OrElse current.Status = TaskStatus.Scheduled
        PanelStepProgress.Visible = current.Status = TaskStatus.Executing
        ButtonStart.Visible = Not running
        ButtonCancel.Visible = running
        Timer1.Enabled = running
        If current.Status = TaskStatus.TaskError AndAlso shown IsNot Nothing Then
            Message1.ShowErrorMessage(shown.LastLogItem, Nothing)
        End If
    End Sub

End Class
