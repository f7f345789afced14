Imports SolneZa.TaskScheduler.SDK.Objects

''' <summary>
''' Code-behind of ~/Interface/TaskScheduler/UserControls/TaskLog.ascx (markup in 130): the log of
''' each step of the task that the query string's taskid names, under the task's name; the markup
''' shows a step's log, or its debug log to administrators unless debuglog=0.
''' </summary>
Public Class TaskLog1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents TabToolBar1 As Global.Web.Base.TabToolBar
    Protected WithEvents RepeaterTaskLog As System.Web.UI.WebControls.Repeater

    Private _task As Task

    ''' <summary>The task the query string's taskid names, whose name the log's header shows.</summary>
    Public ReadOnly Property Task As Task
        Get
            If _task Is Nothing Then
                _task = New Task(Integer.Parse(HttpContext.Current.Request.QueryString("taskid")))
            End If
            Return _task
        End Get
    End Property

    Private Sub TaskLog_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' The log is only read: nothing to save or delete.
        If TabToolBar1.ButtonSave IsNot Nothing Then TabToolBar1.ButtonSave.Visible = False
        If TabToolBar1.ButtonDelete IsNot Nothing Then TabToolBar1.ButtonDelete.Visible = False
    End Sub

    Private Sub TaskLog_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            BindLog()
        Catch ex As Exception
            TabToolBar1.Message.ShowErrorMessage(ex.Message, ex)
        End Try
    End Sub

    ''' <summary>Lists the task's steps, each with its log as it stands now.</summary>
    Protected Sub BindLog()
        RepeaterTaskLog.DataSource = TaskStep.GetTaskSteps(Task.TaskId)
        RepeaterTaskLog.DataBind()
    End Sub

End Class
