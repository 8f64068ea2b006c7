Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public module ExtensionesDeDate


    Public function DaysPending(initialDate as DateTime) as Double
        ' Negated so that future dates give a positive count of days still to come.
        return -DaysAgo(initialDate)
    end function


    Public function DaysAgo(initialDate as DateTime) as Double
        ' Measured against local Now, so a future date gives a negative value.
        return DateTime.Now.Subtract(initialDate).TotalDays
    end function

    ''' <summary>
    ''' Builds a collection of days between a two dates
    ''' </summary>
    ''' <param name="d1">First date</param>
    ''' <param name="d2">Second date</param>
    ''' <returns></returns>
    Public Function DatesBetween(d1 As DateTime, d2 As DateTime) As IEnumerable(Of DateTime)
        ' Argument order does not matter; both ends are included, so equal dates give a single
        ' element.
        Dim min = If(d1 > d2, d2, d1)
        Dim max = If(d1 > d2, d1, d2)
        Dim list = New List(Of DateTime)
        ' Every element keeps the time of day of the earlier date. From 1 Jan 10:00 to 3 Jan 08:00
        ' this yields 1 Jan and 2 Jan only, because 3 Jan 10:00 is after the end.
        Dim current = min
        While current <= max
            list.Add(current)
            current = current.AddDays(1)
        End While
        Return list
    End Function

    ''' <summary>
    ''' Represent a datetime as a ISO string: yyyy-MM-dd (Ej "2014-05-23")
    ''' </summary>
    ''' <param name="value"></param>
    <Extension()>
    Public Function ToIsoFormat(value As Date) As String
        Return value.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
    End Function

    <Extension()>
    Public Function ToHHMMSS(d As Date) As String
        Return d.ToString("HHmmss")
    End Function

    <Extension()>
    Public Function ToYYYYMMDDTHHMMSS(d As Date) As String
        Return d.ToYYYYMMDD + "T" + d.ToString("HHmmss")
    End Function

    ''' <summary>
    ''' Returns a ISO String with format yyyy-MM-dd HH:mm:ss Ej: 2009-05-31 00:52:00
    ''' </summary>
    ''' <param name="value"></param>
    <Extension()>
    Function ToIsoFormatWithTime(value As DateTime) As String
        Return value.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function
    ''' <summary>
    ''' Returns a full ISO string with format yyyy-MM-dd HH:mm:ss.fff Ej: 2009-05-31 00:52:00.234
    ''' </summary>
    ''' <param name="value"></param>
    <Extension()>
    Function ToIsoFormatWithMilliseconds(value As DateTime) As String
        Return value.ToString("yyyy-MM-dd HH:mm:ss.fff", Globalization.CultureInfo.InvariantCulture)
    End Function
    <Extension()>
    Function IsDateWithTime(value As DateTime) As Boolean
        ' Only an exact midnight counts as a date without time.
        Return (Not value.TimeOfDay = New TimeSpan(0, 0, 0)) OrElse (Not value.Millisecond = 0)
    End Function
    ''' <summary>
    ''' Retorna fechas en formato ISO, sin ':' (Apto para Windows FS)
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Function IsoDateForFilename(d As Date) As String
        Return d.IsoDate().Replace(":", String.Empty)
    End Function
    <Extension()>
    Public Function ToStringMs(t As Date) As Boolean

        Return t = Nothing
    End Function

    <Extension()>
    Public Function ToStringMs(ByVal final As Date, ByVal init As Date) As String

        Dim TimeSpanElapsed As String
        ' A default (Nothing) date on either side means no measurement, so the result is an empty
        ' string.
        If init = Nothing Or final = Nothing Then
            TimeSpanElapsed = String.Empty
        Else
            ' For example, 1.5 seconds between init and final gives "1500 ms". The value is
            ' negative when final is earlier than init.
            Dim ms As Double = final.Subtract(init).TotalMilliseconds.Round(0)
            TimeSpanElapsed = String.Format("{0} ms", ms)
        End If
        Return TimeSpanElapsed
    End Function
    'ToString of date: "g": "05-06-2009 10:29"
    <Extension()>
    Public Function ToLocalDateTimeString(t As Date) As String
        Return t.ToString("g")
    End Function

    <Extension()>
    Public Function ToLocalDateString([date] As Date) As String
        Return [date].ToString("d")
    End Function


    ''' <summary>
    ''' Converts a DateTimeOffset to a Nullable(Of DateTime) using .DateTime
    ''' </summary>
    ''' <param name="date">DateTimeOffset or Nothing</param>
    <System.Runtime.CompilerServices.Extension()>
    Public Function NullableDateTime([date] As DateTimeOffset?) As DateTime?
        If [date].HasValue Then
            ' .DateTime drops the offset and keeps the clock time as it was in that offset.
            Return [date].Value.DateTime
        Else
            Return New DateTime?
        End If
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function Monday(d As Date) As Date
        ' Weeks start on Monday, so a Sunday belongs to the week of the Monday six days earlier.
        ' This recursion steps back at most six days.
        If d.DayOfWeek = DayOfWeek.Monday Then
            Return d.TruncateTime
        End If
        Return d.AddDays(-1).Monday()
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function Thursday(d As Date) As Date
        ' The Thursday of a Monday-based week decides which year that week belongs to.
        Return d.Monday.AddDays(3)
    End Function

    ''' <summary>
    ''' The ISO-8601 number of weeks per year is either 52 or 53 weeks.
    ''' This includes both the ISO week numbers and ISO week-numbering year.
    ''' In short, if 1 January is on/before a Thursday, the Gregorian Year becomes the ISO Week-Numbering Year too, 
    ''' otherwise the Gregorian Year minus 1 becomes the Week-Numbering Year.
    ''' </summary>
    ''' <param name="d">Date to calc week number</param>
    ''' <seealso href="http://referencesource.microsoft.com/#System.Web.Mvc/Html/DateTimeHelpers.cs,653073732a5ee3e3,references">ASP.Net Methods for Formatting Dates</seealso>
    <System.Runtime.CompilerServices.Extension()>
    Public Function IsoWeekYear(d As Date) As Integer
        ' For example, 1 Jan 2021 is a Friday whose Thursday is 31 Dec 2020, so its week-year is
        ' 2020.
        Return d.Thursday().Year
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function IsoWeek(d As Date) As Integer
        Dim thu = d.Thursday()
        Dim year = thu.Year
        ' Counts the Thursdays of the Thursday's year, from 1 January up to and including that
        ' Thursday. 31 Dec 2020 gives week 53.
        Return Range(370, 0).Select(Function(n) New With {n, .day = New DateTime(year, 1, 1).AddDays(n)}).Where(Function(a) (a.day <= thu And a.day.DayOfWeek = DayOfWeek.Thursday)).Count
    End Function
    ''' <summary>
    ''' Returns if a Date is Nothing
    ''' </summary>
    ''' <remarks>
    ''' Only checks if date = New Date, inside SQL if use: d is Nothing -> d is null
    ''' </remarks>
    ''' <param name="d">Date</param>
    <System.Runtime.CompilerServices.Extension()>
    Public Function IsMinDate(d As Date) As Boolean
        ' Any time component makes this false, even on the first day.
        Return d = New Date
    End Function
    <Extension()>
    Public Function ElapsedTimeSpan(d As Date) As TimeSpan
        ' Past dates give a negative span, the opposite sign of DaysAgo.
        Return d.Subtract(DateTime.Now)
    End Function

End Module
