Imports System

Namespace Objects
    ''' <summary>
    ''' TriggerType says which of OneTime, Daily, Weekly or Monthly describes the schedule. Nothing
    ''' in this class clears or checks the other members.
    ''' </summary>
    <Serializable()> _
    Public Class Trigger
        ''' <summary>
        ''' Indicates the trigger type.
        ''' </summary>
        Public Property TriggerType() As Objects.TriggerType

        ''' <summary>
        ''' Gets or sets information about a task time trigger.
        ''' </summary>
        Public Property OneTime() As TriggerOneTime

        ''' <summary>
        ''' Gets or sets information about a daily task time trigger.
        ''' </summary>
        Public Property Daily() As TriggerDaily

        ''' <summary>
        ''' Gets or sets information about a weekly task time trigger.
        ''' </summary>
        Public Property Weekly() As TriggerWeekly

        ''' <summary>
        ''' Gets or sets information about a monthly task time trigger.
        ''' </summary>
        Public Property Monthly() As TriggerMonthly

        ''' <summary>
        ''' RepeatEvery and RepeatFor are plain integers with no range checks here.
        ''' </summary>
        Public Property RepeatEvery() As Int32

        Public Property RepeatFor() As Int32

    End Class

    <Serializable()> _
    Public Class TriggerOneTime

        ''' <summary>
        ''' Gets or sets start time of the task. 
        ''' </summary>
        ''' <value>Start time of the task.</value>
        Public Property StartTimeUtc() As DateTime
    End Class

    ''' <summary>
    ''' For example, RecurDays 2 with a start on the 1st gives runs on the 1st, 3rd, 5th and so on.
    ''' </summary>
    <Serializable()> _
    Public Class TriggerDaily
        ''' <summary>
        ''' Gets or sets start time of the task.
        ''' </summary>
        ''' <value>Start time of the task.</value>
        Public Property StartTimeUtc() As DateTime

        '''<summary>
        ''' Indicates the interval at which the trigger fires.  If the interval is set to
        ''' 1, then the trigger fires every day.  If the interval is 2, then the trigger
        ''' fires every other day.
        '''</summary>
        Public Property RecurDays() As Integer
    End Class


    ''' <summary>
    ''' Days holds several days in one value. For example, Monday and Friday are stored together as
    ''' both bits set.
    ''' </summary>
    <Serializable()> _
    Public Class TriggerWeekly
#Region " Public Properties "
        ''' <summary>
        ''' Gets or sets start time of the task.
        ''' </summary>
        ''' <value>Start time of the task.</value>
        Public Property StartTimeUtc() As DateTime

        ''' <summary>
        ''' gets or sets a bitwise OR combination of one or more days 
        ''' of the week.
        ''' </summary>
        Public Property Days() As Days

        ''' <summary>
        ''' Indicates the interval at which the trigger fires.  If the interval is set to
        ''' 1, then the trigger fires every week.  If the interval is 2, then the trigger
        ''' fires every other week.
        ''' </summary>
        Public Property RecurWeeks() As Integer
#End Region
    End Class

    ''' <summary>
    ''' Months and Days are independent values. Nothing here checks that a chosen day exists in a
    ''' chosen month.
    ''' </summary>
    <Serializable()> _
Public Class TriggerMonthly
        ''' <summary>
        ''' Gets or sets start time of the task.
        ''' </summary>
        ''' <value>Start time of the task.</value>
        Public Property StartTimeUtc() As DateTime

        ''' <summary>
        ''' Gets or set enumeration value that represents the month. 
        ''' </summary>
        Public Property Months() As Months

        ''' <summary>
        ''' Gets or sets inumeration value that represents the days of 
        ''' the month on which the task is scheduled to run. 
        ''' </summary>
        Public Property Days() As NumericDays
    End Class

End Namespace
