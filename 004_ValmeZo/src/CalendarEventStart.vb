' The start of an action's Google Calendar event, as the calendar process reads it.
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
