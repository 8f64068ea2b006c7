' Calendar base holding a calendar ID. Its overridable CreateEvent throws NotImplementedException
' unless a derived class overrides it.
Imports Sydadex.Sql

<SerializationPriorityAttribute(SerializationPriorities.Order4)> _
Public Class GoogleCalendarBase
	Implements IGoogleCalendar

	Public Property CalendarID As String Implements IGoogleCalendar.CalendarID

	Public Overridable Function CreateEvent(ByVal [event] As IGoogleCalendarEvent) As String Implements IGoogleCalendar.CreateEvent
		Throw New NotImplementedException()
	End Function

End Class
