Namespace Misc
    ''' <summary>
    ''' Provides methods to manage dates in SolneZa.
    ''' </summary>
    Public Class Dates
        ''' <summary>
        ''' Parses the specified string representation of a date to its DateTime equivalent using the date and time patterns of the culture currently active.
        ''' </summary>
        ''' <param name="dateValue">The date string to parse.</param>
        ''' <returns>A DateTime object equivalent to the date contained in dateValue.</returns>
        ''' <exception cref="System.ArgumentNullException">dateValue is a null reference.</exception>
        ''' <exception cref="System.FormatException">dateValue is an empty string or does not conform to any pattern of the current culture.</exception>
        Public Shared Function ParseDateTime(ByVal dateValue As String) As Date
            ' Any pattern of the current culture is accepted, with no surrounding whitespace; the
            ' result has Kind Unspecified.
            Return DateTime.ParseExact(dateValue, System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetAllDateTimePatterns(), system.Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None)
        End Function

        ''' <summary>
        ''' Parses the specified string representation of a date using the format provided.
        ''' </summary>
        ''' <param name="dateValue">The date string to parse.</param>
        ''' <param name="format">The format of dateValue.</param>
        ''' <returns>A DateTime object equivalent to the date contained in dateValue in the format specified in format.</returns>
        ''' <exception cref="System.Exception">dateValue could not be parsed with format.</exception>
        Public Shared Function ParseDateTime(ByVal dateValue As String, ByVal format As String) As Date
            Try
                ' Invariant culture keeps separators and month names in format independent of the
                ' user's culture.
                Return DateTime.ParseExact(dateValue, format, system.Globalization.CultureInfo.InvariantCulture.DateTimeFormat)
            Catch ex As Exception
                ' The parse failure stays reachable as the inner exception.
                Throw New Exception(String.Format(A.a(392283684), dateValue, format, ex.Message), ex)
            End Try
        End Function

        ''' <summary>
        ''' Converts specified universal time to the current user's local time.
        ''' </summary>
        ''' <param name="d">The UTC to convert.</param>
        ''' <returns>A <see cref="System.DateTime">date</see> object representing the current user's local time.</returns>
        Public Shared Function UniversalTimeToCurrentTimeZone(ByVal d As Date) As Date
            ' Dates in year 1 or 1900 are returned as is, whatever their Kind, so they survive
            ' round trips unchanged.
            If d.Year = 1 Or d.Year = 1900 Then
                Return d

            ElseIf d.Kind <> DateTimeKind.Utc
                ' Only Utc-kind input is converted; Local and Unspecified values throw here.
                Throw New Exception(String.Format(A.a(392283643), d.Kind.ToString))
            Else
                Try
                    ' The user's own zone is used only for a signed-in web user; otherwise the
                    ' server's zone applies.
                    If Utility.IsWebEnvironment() AndAlso Session.IsAuthenticated() Then
                        Return system.TimeZoneInfo.ConvertTimeFromUtc(d, Session.GetCurrentUser.TimeZone)
                    Else
                        Return d.ToLocalTime
                    End If
                Catch ex As system.TimeZoneNotFoundException
                    ' An unknown user zone returns the UTC value unchanged, with Kind still Utc,
                    ' not the server's local time.
                    Return d
                Catch ex As system.NullReferenceException
                    Return d.ToLocalTime
                Catch ex As Exception
                    LogManager.WriteError(ex, d)
                    Return d.ToLocalTime
                End Try
            End If
        End Function

        ''' <summary>
        ''' Converts specified local time to UTC.
        ''' </summary>
        ''' <param name="d">The local time to convert.</param>
        ''' <returns>A <see cref="System.DateTime">date</see> object representing UTC.</returns>
        Public Shared Function CurrentTimeZoneToUniversalTime(ByVal d As Date) As Date
            If d.Year = 1 Or d.Year = 1900 Then
                Return d

            ElseIf d.Kind = DateTimeKind.Utc
                ' Values already in UTC pass through, so converting twice does no harm.
                Return d
            Else
                Try
                    If Utility.IsWebEnvironment() AndAlso Session.IsAuthenticated() Then
                        ' Clearing Kind makes the value read as wall-clock time in the user's
                        ' zone. ConvertTimeToUtc throws when Kind is Local but the source zone is
                        ' not the server's.
                        d = DateTime.SpecifyKind(d, DateTimeKind.Unspecified)
                        Return DateTime.SpecifyKind(System.TimeZoneInfo.ConvertTimeToUtc(d, Session.GetCurrentUser.TimeZone), DateTimeKind.Utc)
                    Else
                        ' ToUniversalTime reads an Unspecified value as server local time.
                        Return d.ToUniversalTime
                    End If
                Catch ex As system.TimeZoneNotFoundException
                    Return d.ToUniversalTime
                Catch ex As system.NullReferenceException
                    Return d.ToUniversalTime
                Catch ex As Exception
                    LogManager.WriteError(ex, d)
                    Return d.ToUniversalTime
                End Try
            End If
        End Function

        ''' <summary>
        ''' Gets an enumerable list of timezones in Windows.
        ''' </summary>
        ''' <returns><see cref="System.Collections.ObjectModel.ReadOnlyCollection(Of system.TimeZoneInfo)">ReadOnlyCollection(Of system.TimeZoneInfo)</see> representing a list of timezones.</returns>
        Public Shared Function GetTimeZones() As System.Collections.ObjectModel.ReadOnlyCollection(Of system.TimeZoneInfo)
            Return system.TimeZoneInfo.GetSystemTimeZones()
        End Function


        ''' <summary>
        ''' Returns the <see cref="System.TimeZoneInfo">TimeZoneInfo</see> object that represents the local time zone.
        ''' </summary>
        ''' <returns><see cref="System.TimeZoneInfo.Local">TimeZoneInfo</see> object that represents the local time zone.</returns>
        Public Shared Function GetTimeZone() As System.TimeZoneInfo
            ' The fallback below has a zero offset and no daylight rules, so local times then
            ' equal UTC.
            Try
                Return system.TimeZoneInfo.Local
            Catch ex As system.TimeZoneNotFoundException
                ' The time zone was not set on the server OS, so create our own
                Return system.TimeZoneInfo.CreateCustomTimeZone(A.a(392283524), New TimeSpan, A.a(392283524), A.a(392283524))
            End Try
        End Function


        ''' <summary>
        ''' Returns the system time zone with the specified ID.
        ''' </summary>
        ''' <returns><see cref="System.TimeZoneInfo">TimeZoneInfo</see> object that represents the time zone with the specified ID, or the local time zone if it is not found.</returns>
        Public Shared Function GetTimeZone(ByVal id As String) As System.TimeZoneInfo
            ' Null or empty ids get the server's zone rather than an ArgumentNullException.
            If String.IsNullOrEmpty(id) Then
                Return GetTimeZone()
            Else
                Try
                    ' Only an unknown id falls back; other lookup exceptions reach the caller.
                    Return system.TimeZoneInfo.FindSystemTimeZoneById(id)
                Catch ex As system.TimeZoneNotFoundException
                    Return GetTimeZone()
                End Try
            End If
        End Function

    End Class

End Namespace
