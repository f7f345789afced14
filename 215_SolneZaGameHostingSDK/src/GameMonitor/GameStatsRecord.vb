' Describes one comma-separated stats line for FileHelpers: a service id, two timestamps in
' yyyy-MM-dd HH:mm:ss, then players, memory and processor. Blank lines are skipped when reading.
Namespace GameMonitor
    <FileHelpers.DelimitedRecord(",")>
    <FileHelpers.IgnoreEmptyLines(True)>
    Public Class GameStatsRecord
        Public service_id As Integer

        <FileHelpers.FieldConverter(FileHelpers.ConverterKind.Date, "yyyy-MM-dd HH:mm:ss")>
        Public detailed_date As DateTime

        <FileHelpers.FieldConverter(FileHelpers.ConverterKind.Date, "yyyy-MM-dd HH:mm:ss")>
        Public historical_date As DateTime

        Public players As Integer
        Public memory As Double
        Public processor As Double
    End Class
End Namespace
