''' <summary>
''' Records one calendar event with its start, optional end, message, error flag and text, and its
''' CalendarSession.
''' </summary>
Public Interface ICalendarEvent
    Property EventId As Integer
    Property Name As String
    Property StartDate As Date
    Property EndDate As Date?
    Property Message As String
    Property IsError As Boolean
    Property ErrorMessage As String
    Property Session As CalendarSession
End Interface
