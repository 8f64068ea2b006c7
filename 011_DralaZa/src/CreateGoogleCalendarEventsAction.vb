' Turns the rows of a query into Google Calendar events and creates only those not already
' present. The calendar is the action's own CalendarId if set, otherwise the engine's calendar.
Imports ValmeZo
Imports Sydadex.Sql

<CategoryAttribute("Web")>
<SDL("CREATE GOOGLE CALENDAR EVENTS")>
Public Class CreateGoogleCalendarEventsAction
	Inherits EngineAction

	Public Property Data As ISydadexConsulta

	Public Property CalendarId As String

	Protected Overrides Sub Invoke(engine As EngineContext, logger As SydadexLogger)

		' Fails only when neither source of a calendar is available. A set CalendarId always takes
		' precedence over the engine's calendar.
		If Me.CalendarId Is Nothing AndAlso engine.GoogleCalendar Is Nothing Then
			Throw New SydadexException(Language.Literals.TheCalendarIdHasNotBeenDefined)
		End If

		Dim googleCalendar As GoogleCalendar
		If Me.CalendarId IsNot Nothing Then
			googleCalendar = New GoogleCalendar With {.CalendarID = Me.CalendarId}
		Else
			googleCalendar = engine.GoogleCalendar
		End If

		For Each googleCalendarEvent In Me.Events(engine)
			' An event counts as already present when one with the same start date and title is
			' found.
			Dim iEvent = googleCalendar.GetEvent(googleCalendarEvent.StartDate, googleCalendarEvent.Title)
			If iEvent Is Nothing Then
				googleCalendar.CreateEvent(googleCalendarEvent)
			End If
		Next


	End Sub

	Public Function Events(engine As EngineContext) As IEnumerable(Of IGoogleCalendarEvent)
		' Each row is cast to DataRow and wrapped in a GoogleCalendarEvent. ToList runs the query
		' once per call to Events.
		Return Me.Data.Execute(engine).Rows _
			.Cast(Of Object) _
			.Select(Function(dr) DirectCast(dr, DataRow)) _
			.Select(Function(dr) New GoogleCalendarEvent(dr)) _
			.ToList
	End Function

End Class
