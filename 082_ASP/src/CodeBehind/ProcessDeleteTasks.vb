''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/ProcessDeleteTasks.ascx (ASP.interface_base_usercontrols_processdeletetasks_ascx): the controls its compiled class assigns.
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

End Class
