' Added for 010_TelvoVio/011_DralaZa (their Google Calendar events and the calendar process read an event's start).
Partial Public Interface IGoogleCalendarEvent
    ReadOnly Property StartDate As Date
End Interface

Partial Public MustInherit Class EngineAction
    ''' <summary>
    ''' An action's event starts when its execution starts.
    ''' </summary>
    <NoSerialize> Private ReadOnly Property StartDate As Date Implements IGoogleCalendarEvent.StartDate
        Get
            Return StartExecutionDate
        End Get
    End Property
End Class
