Namespace Objects

    ''' <summary>
    ''' Which member of a Trigger describes the schedule.
    ''' </summary>
    Public Enum TriggerType
        OneTime = 0
        Daily = 1
        Weekly = 2
        Monthly = 3
    End Enum

    ''' <summary>
    ''' Days of the week of a weekly trigger, one bit each. LastDay is the bit after the 31 days of
    ''' NumericDays and marks the last day of the month in a monthly trigger.
    ''' </summary>
    <Flags()>
    Public Enum Days As Long
        Sunday = 1
        Monday = 2
        Tuesday = 4
        Wednesday = 8
        Thursday = 16
        Friday = 32
        Saturday = 64
        LastDay = 2147483648L
    End Enum

    ''' <summary>
    ''' Months of a monthly trigger: month i is bit 2^(i-1).
    ''' </summary>
    <Flags()>
    Public Enum Months
        January = 1
        February = 2
        March = 4
        April = 8
        May = 16
        June = 32
        July = 64
        August = 128
        September = 256
        October = 512
        November = 1024
        December = 2048
    End Enum

    ''' <summary>
    ''' Days of the month of a monthly trigger: day j is bit 2^(j-1); LastDay as in Days.
    ''' </summary>
    <Flags()>
    Public Enum NumericDays As Long
        Day1 = 1L
        Day2 = 2L
        Day3 = 4L
        Day4 = 8L
        Day5 = 16L
        Day6 = 32L
        Day7 = 64L
        Day8 = 128L
        Day9 = 256L
        Day10 = 512L
        Day11 = 1024L
        Day12 = 2048L
        Day13 = 4096L
        Day14 = 8192L
        Day15 = 16384L
        Day16 = 32768L
        Day17 = 65536L
        Day18 = 131072L
        Day19 = 262144L
        Day20 = 524288L
        Day21 = 1048576L
        Day22 = 2097152L
        Day23 = 4194304L
        Day24 = 8388608L
        Day25 = 16777216L
        Day26 = 33554432L
        Day27 = 67108864L
        Day28 = 134217728L
        Day29 = 268435456L
        Day30 = 536870912L
        Day31 = 1073741824L
        LastDay = 2147483648L
    End Enum

End Namespace
