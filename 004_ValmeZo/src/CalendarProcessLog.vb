''' <summary>
''' Holds one row of processing figures: item counts for initially pending, downloaded, processed,
''' not processed and still pending, an error flag with its exception message, and a duration in
''' milliseconds, all exposed through ICalendarProcessLog.
''' </summary>
Public Class CalendarProcessLog
    Inherits Entity
    Implements ICalendarProcessLog


    Public Property ProcessId As Integer Implements ICalendarProcessLog.ProcessId
    ''' <summary>
    ''' Brackets escape Date, which is a Visual Basic keyword.
    ''' </summary>
    Public Property [Date] As Date Implements ICalendarProcessLog.Date
    Public Property InitiallyPending As Integer Implements ICalendarProcessLog.InitiallyPending
    Public Property Downloaded As Integer Implements ICalendarProcessLog.Downloaded
    Public Property Processed As Integer Implements ICalendarProcessLog.Processed
    Public Property NotProcessed As Integer Implements ICalendarProcessLog.NotProcessed
    Public Property Pending As Integer Implements ICalendarProcessLog.Pending
    Public Property IsError As Boolean Implements ICalendarProcessLog.IsError
    Public Property ExceptionMessage As String Implements ICalendarProcessLog.ExceptionMessage
    Public Property MsDuration As Integer Implements ICalendarProcessLog.MsDuration
End Class
