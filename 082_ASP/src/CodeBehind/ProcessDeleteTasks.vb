Imports SolneZa.SDK.Database

''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/ProcessDeleteTasks.ascx (ASP.interface_base_usercontrols_processdeletetasks_ascx): a delete-tasks
''' step's settings, handed to and from the task editor as the step's arguments: the age of the
''' tasks to delete, their statuses (named as the task scheduler's TaskStatus) and whether to
''' optimize afterwards. No process of the source reads them.
''' </summary>
Public Class ProcessDeleteTasks
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelDeleteLogs As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxDeleteDays As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelDeleteDays As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelStatus As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxNotExecuted As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxExecuting As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCompleted As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCanceled As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxError As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxOptimize As SolneZa.SDK.Web.UI.CheckBox

    Public Function GetArguments() As String
        Dim args As New XmlField()
        args.SetValue("Days", CInt(NumericTextBoxDeleteDays.Value.GetValueOrDefault()))
        args.SetValue("NotExecuted", CheckBoxNotExecuted.Checked)
        args.SetValue("Executing", CheckBoxExecuting.Checked)
        args.SetValue("Completed", CheckBoxCompleted.Checked)
        args.SetValue("Canceled", CheckBoxCanceled.Checked)
        args.SetValue("TaskError", CheckBoxError.Checked)
        args.SetValue("Optimize", CheckBoxOptimize.Checked)
        Return args.ToString()
    End Function

    Public Sub SetArguments(arguments As String)
        Dim args As New XmlField(arguments)
        NumericTextBoxDeleteDays.Value = CInt(args.GetValue("Days", 90))
        CheckBoxNotExecuted.Checked = CBool(args.GetValue("NotExecuted", False))
        CheckBoxExecuting.Checked = CBool(args.GetValue("Executing", False))
        CheckBoxCompleted.Checked = CBool(args.GetValue("Completed", True))
        CheckBoxCanceled.Checked = CBool(args.GetValue("Canceled", True))
        CheckBoxError.Checked = CBool(args.GetValue("TaskError", True))
        CheckBoxOptimize.Checked = CBool(args.GetValue("Optimize", False))
    End Sub

End Class
