Imports SolneZa.TaskScheduler.SDK.Objects

''' <summary>The recurring task's rule for its next run (230 RecurringTask.GetNextRunTimeUtc).</summary>
Public Class TriggerTests

    Private Shared Function Utc(day As Integer, hour As Integer, minute As Integer) As Date
        Return New Date(2026, 1, day, hour, minute, 0, DateTimeKind.Utc)
    End Function

    <Fact>
    Public Sub NextRunTime_FollowsDailyTriggerRepeatAndOneTimeEnd()
        Dim everyOtherDay As New Trigger With {.TriggerType = TriggerType.Daily,
            .Daily = New TriggerDaily With {.StartTimeUtc = Utc(5, 9, 0), .RecurDays = 2}}
        ' Runs on the 5th, 7th, 9th at 09:00: after a run on the 6th the next is the 7th.
        Assert.Equal(Utc(7, 9, 0), RecurringTask.GetNextRunTimeUtc(Utc(6, 10, 0), {everyOtherDay}))

        ' Repeated every 15 minutes for an hour: after 09:40 comes 09:45.
        everyOtherDay.RepeatEvery = 15
        everyOtherDay.RepeatFor = 60
        Assert.Equal(Utc(7, 9, 45), RecurringTask.GetNextRunTimeUtc(Utc(7, 9, 40), {everyOtherDay}))

        ' A one-time trigger that has passed gives the 1900 "no further run" mark.
        Dim once As New Trigger With {.TriggerType = TriggerType.OneTime, .OneTime = New TriggerOneTime With {.StartTimeUtc = Utc(5, 9, 0)}}
        Assert.Equal(1900, RecurringTask.GetNextRunTimeUtc(Utc(6, 0, 0), {once}).Year)
    End Sub

    <Fact>
    Public Sub NextRunTime_TakesTheEarliestTriggerAndKeepsTheMonthlyTimeIntoTheNextYear()
        Dim everyEvening As New Trigger With {.TriggerType = TriggerType.Daily,
            .Daily = New TriggerDaily With {.StartTimeUtc = Utc(5, 18, 0), .RecurDays = 1}}
        Dim everyOtherDay As New Trigger With {.TriggerType = TriggerType.Daily,
            .Daily = New TriggerDaily With {.StartTimeUtc = Utc(5, 9, 0), .RecurDays = 2}}
        Dim january20 As New Trigger With {.TriggerType = TriggerType.Monthly,
            .Monthly = New TriggerMonthly With {.StartTimeUtc = Utc(5, 9, 0), .Months = Months.January, .Days = NumericDays.Day20}}
        ' After a run on the 6th at 10:00 the evening trigger comes first (the 6th at 18:00); the
        ' later ones (the 7th, the 20th at 09:00) leave it.
        Assert.Equal(Utc(6, 18, 0), RecurringTask.GetNextRunTimeUtc(Utc(6, 10, 0), {everyEvening, everyOtherDay, january20}))

        ' After the run on 20 January comes 20 January of the next year, at 09:00 again.
        Assert.Equal(New Date(2027, 1, 20, 9, 0, 0, DateTimeKind.Utc), RecurringTask.GetNextRunTimeUtc(Utc(20, 10, 0), {january20}))
    End Sub

End Class
