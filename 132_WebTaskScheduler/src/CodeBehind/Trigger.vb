''' <summary>
''' Code-behind of ~/Interface/TaskScheduler/UserControls/Trigger.ascx (ASP.interface_taskscheduler_usercontrols_trigger_ascx): the controls its compiled class assigns.
''' </summary>
Public Class Trigger
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListType As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelOneTimeStart As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeOneTimeStartTime As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PlaceHolderOneTime As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelDailyStart As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeDailyStartTime As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelDailyRecur As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxDailyRecur As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelDailyRecurDays As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderDaily As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelWeeklyStart As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeWeeklyStartTime As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelWeeklyRecur As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxWeeklyRecur As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelWeeklyRecurWeeks As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderWeeklyDays As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PlaceHolderWeekly As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelMonthlyStart As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeMonthlyStartTime As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelMonthlyMonth As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderMonthlyMonths As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelMonthlyDays As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderMonthlyDays As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PlaceHolderMonthly As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents CheckBoxRepeatTask As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PlaceHolderRepeatTask As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelRepeatEvery As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxRepeatInterval As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents DropDownListRepeatInterval As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelRepeatIntervalFor As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxRepeatIntervalFor As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents DropDownListRepeatIntervalFor As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PlaceHolderRepeatTaskOptions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

End Class
