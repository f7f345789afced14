''' <summary>
''' Code-behind of ~/Interface/TaskScheduler/UserControls/RecurringAction.ascx (ASP.interface_taskscheduler_usercontrols_recurringaction_ascx):
''' the edit form of one action (step) of a recurring task in its grid: the action is one of the
''' user controls registered under the type "RecurringAction" (the control's own name, as the pages'
''' dynamic tab types go), and the chosen one is loaded below to take the action's settings; the
''' Update, Delete and Cancel buttons send their commands to the grid.
''' </summary>
Public Class RecurringAction
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelUserControls As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListUserControls As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelServers As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents TRServer As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PlaceHolderUserControl As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Private Sub RecurringAction_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not IsPostBack Then
            DropDownListUserControls.DataSource = SolneZa.SDK.Objects.UserControl.GetUserControls("RecurringAction")
            DropDownListUserControls.DataBind()
        End If
        LoadActionControl()
    End Sub

    Private Sub DropDownListUserControls_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListUserControls.SelectedIndexChanged
        LoadActionControl()
    End Sub

    ''' <summary>Loads the chosen action's control (its key is ModuleId_UserControlId).</summary>
    Private Sub LoadActionControl()
        PlaceHolderUserControl.Controls.Clear()
        Dim key As String = DropDownListUserControls.SelectedValue
        If String.IsNullOrEmpty(key) Then Return
        Dim split As Integer = key.LastIndexOf("_"c)
        Dim action As New SolneZa.SDK.Objects.UserControl(key.Substring(0, split), CInt(key.Substring(split + 1)))
        PlaceHolderUserControl.Controls.Add(LoadControl(action.UserControlPath))
    End Sub

End Class
