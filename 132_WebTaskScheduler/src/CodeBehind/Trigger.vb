Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Misc
Imports SolneZa.TaskScheduler.SDK.Objects
Imports SdkTrigger = SolneZa.TaskScheduler.SDK.Objects.Trigger

''' <summary>
''' Code-behind of ~/Interface/TaskScheduler/UserControls/Trigger.ascx (ASP.interface_taskscheduler_usercontrols_trigger_ascx):
''' the schedule of a recurring task (one time, daily, weekly or monthly, with an optional repeat),
''' read from and shown in its controls through <see cref="TaskTrigger"/>.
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

    ' The boxes of the weekly days, the months and the days of the month; built on every request.
    Private ReadOnly _weekDays As New Dictionary(Of Days, CheckBox)
    Private ReadOnly _months As New Dictionary(Of Months, CheckBox)
    Private ReadOnly _monthDays As New Dictionary(Of NumericDays, CheckBox)

    Private Sub Trigger_Init(sender As Object, e As EventArgs) Handles Me.Init
        If DropDownListType.Items.Count = 0 Then
            For Each name As String In [Enum].GetNames(GetType(TriggerType))
                DropDownListType.Items.Add(New ListItem(name, name))
            Next
        End If
        Dim names = Globalization.CultureInfo.CurrentCulture.DateTimeFormat
        For Each day As Days In [Enum].GetValues(GetType(Days))
            If day <> Days.LastDay Then
                _weekDays(day) = AddCheckBox(PlaceHolderWeeklyDays, "CheckBoxWeekly" & day.ToString(), names.GetDayName(CType(Math.Log(day, 2), DayOfWeek)))
            End If
        Next
        For Each month As Months In [Enum].GetValues(GetType(Months))
            _months(month) = AddCheckBox(PlaceHolderMonthlyMonths, "CheckBoxMonthly" & month.ToString(), names.GetMonthName(CInt(Math.Log(month, 2)) + 1))
        Next
        For Each day As NumericDays In [Enum].GetValues(GetType(NumericDays))
            _monthDays(day) = AddCheckBox(PlaceHolderMonthlyDays, "CheckBoxMonthly" & day.ToString(),
                                          If(day = NumericDays.LastDay, day.ToString(), CStr(CInt(Math.Log(day, 2)) + 1)))
        Next
    End Sub

    Private Shared Function AddCheckBox(holder As System.Web.UI.Control, id As String, text As String) As CheckBox
        Dim box As New SolneZa.SDK.Web.UI.CheckBox With {.ID = id, .Text = text}
        holder.Controls.Add(box)
        Return box
    End Function

    Private Sub Trigger_PreRender(sender As Object, e As EventArgs) Handles Me.PreRender
        Dim type As TriggerType = SelectedType
        PlaceHolderOneTime.Visible = type = TriggerType.OneTime
        PlaceHolderDaily.Visible = type = TriggerType.Daily
        PlaceHolderWeekly.Visible = type = TriggerType.Weekly
        PlaceHolderMonthly.Visible = type = TriggerType.Monthly
        PlaceHolderRepeatTask.Visible = type <> TriggerType.OneTime
        PlaceHolderRepeatTaskOptions.Visible = PlaceHolderRepeatTask.Visible AndAlso CheckBoxRepeatTask.Checked
    End Sub

    Private ReadOnly Property SelectedType As TriggerType
        Get
            Return CType([Enum].Parse(GetType(TriggerType), DropDownListType.SelectedValue), TriggerType)
        End Get
    End Property

    ''' <summary>
    ''' The schedule the controls describe; the start times are entered in the user's time zone and
    ''' kept in UTC, the repeat interval and its length in minutes.
    ''' </summary>
    Public Property TaskTrigger As SdkTrigger
        Get
            Dim result As New SdkTrigger With {.TriggerType = SelectedType}
            Select Case result.TriggerType
                Case TriggerType.OneTime
                    result.OneTime = New TriggerOneTime With {.StartTimeUtc = GetStartTimeUtc(DateTimeOneTimeStartTime)}
                Case TriggerType.Daily
                    result.Daily = New TriggerDaily With {.StartTimeUtc = GetStartTimeUtc(DateTimeDailyStartTime), .RecurDays = CInt(NumericTextBoxDailyRecur.Value.GetValueOrDefault())}
                Case TriggerType.Weekly
                    result.Weekly = New TriggerWeekly With {.StartTimeUtc = GetStartTimeUtc(DateTimeWeeklyStartTime), .RecurWeeks = CInt(NumericTextBoxWeeklyRecur.Value.GetValueOrDefault()),
                                                            .Days = CType(CheckedFlags(_weekDays), Days)}
                Case TriggerType.Monthly
                    result.Monthly = New TriggerMonthly With {.StartTimeUtc = GetStartTimeUtc(DateTimeMonthlyStartTime),
                                                              .Months = CType(CheckedFlags(_months), Months), .Days = CType(CheckedFlags(_monthDays), NumericDays)}
            End Select
            If result.TriggerType <> TriggerType.OneTime AndAlso CheckBoxRepeatTask.Checked Then
                result.RepeatEvery = CInt(NumericTextBoxRepeatInterval.Value.GetValueOrDefault()) * If(DropDownListRepeatInterval.SelectedValue = "1", 60, 1)
                result.RepeatFor = CInt(NumericTextBoxRepeatIntervalFor.Value.GetValueOrDefault()) * If(DropDownListRepeatIntervalFor.SelectedValue = "1", 60, 1)
            End If
            Return result
        End Get
        Set(value As SdkTrigger)
            DropDownListType.SelectedValue = value.TriggerType.ToString()
            Select Case value.TriggerType
                Case TriggerType.OneTime
                    SetStartTime(DateTimeOneTimeStartTime, value.OneTime.StartTimeUtc)
                Case TriggerType.Daily
                    SetStartTime(DateTimeDailyStartTime, value.Daily.StartTimeUtc)
                    NumericTextBoxDailyRecur.Value = value.Daily.RecurDays
                Case TriggerType.Weekly
                    SetStartTime(DateTimeWeeklyStartTime, value.Weekly.StartTimeUtc)
                    NumericTextBoxWeeklyRecur.Value = value.Weekly.RecurWeeks
                    SetFlags(_weekDays, value.Weekly.Days)
                Case TriggerType.Monthly
                    SetStartTime(DateTimeMonthlyStartTime, value.Monthly.StartTimeUtc)
                    SetFlags(_months, value.Monthly.Months)
                    SetFlags(_monthDays, value.Monthly.Days)
            End Select
            CheckBoxRepeatTask.Checked = value.RepeatEvery > 0
            SetMinutes(NumericTextBoxRepeatInterval, DropDownListRepeatInterval, value.RepeatEvery)
            SetMinutes(NumericTextBoxRepeatIntervalFor, DropDownListRepeatIntervalFor, value.RepeatFor)
        End Set
    End Property

    Private Shared Function Picker(dateTimeControl As SolneZa.SDK.Web.UI.UserControl) As SolneZa.SDK.Web.UI.DateTimePicker
        Return CType(dateTimeControl.FindControl("DateTimePicker1"), SolneZa.SDK.Web.UI.DateTimePicker)
    End Function

    Private Shared Function GetStartTimeUtc(dateTimeControl As SolneZa.SDK.Web.UI.UserControl) As Date
        Dim selected As Date? = Picker(dateTimeControl).SelectedDate
        Return Dates.CurrentTimeZoneToUniversalTime(If(selected, Date.Now))
    End Function

    Private Shared Sub SetStartTime(dateTimeControl As SolneZa.SDK.Web.UI.UserControl, startTimeUtc As Date)
        Picker(dateTimeControl).SelectedDate = Dates.UniversalTimeToCurrentTimeZone(Date.SpecifyKind(startTimeUtc, DateTimeKind.Utc))
    End Sub

    Private Shared Sub SetMinutes(box As SolneZa.SDK.Web.UI.NumericTextBox, unit As SolneZa.SDK.Web.UI.DropDownList, minutes As Integer)
        Dim inHours As Boolean = minutes > 0 AndAlso minutes Mod 60 = 0
        unit.SelectedValue = If(inHours, "1", "0")
        box.Value = If(inHours, minutes \ 60, minutes)
    End Sub

    Private Shared Function CheckedFlags(Of T)(boxes As Dictionary(Of T, CheckBox)) As Long
        Dim flags As Long = 0
        For Each pair In boxes
            If pair.Value.Checked Then flags = flags Or Convert.ToInt64(pair.Key)
        Next
        Return flags
    End Function

    Private Shared Sub SetFlags(Of T)(boxes As Dictionary(Of T, CheckBox), flags As Object)
        Dim value As Long = Convert.ToInt64(flags)
        For Each pair In boxes
            pair.Value.Checked = (value And Convert.ToInt64(pair.Key)) <> 0
        Next
    End Sub

End Class
