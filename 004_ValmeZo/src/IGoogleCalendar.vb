' A calendar, identified by CalendarID, creates events and returns a string. Each event exposes an
' id, title, description, end date and a success flag.
Imports Sydadex.Sql


<SDL("GOOGLE CALENDAR", SerializationModes.Default Or SerializationModes.Database)>
Public Interface IGoogleCalendar
    Property CalendarID As String

    Function CreateEvent([event] As IGoogleCalendarEvent) As String

End Interface

Public Interface IGoogleCalendarEvent
    ReadOnly Property Id As String
    ReadOnly Property Title As String
    ReadOnly Property Description As String
    ReadOnly Property EndDate As Date
    ReadOnly Property Success As Boolean

End Interface
