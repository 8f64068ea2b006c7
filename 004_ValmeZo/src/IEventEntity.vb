''' <summary>
''' Describes a calendar event with its dates, optional EndDateLimit, error state, session, calendar
''' and code, and nests events through ParentEventCode and Items; ReadSubItems and AllItems act on
''' that nesting.
''' </summary>
Public Interface IEventEntity
    Property EventId As Integer
    Property Name As String
    Property StartDate As DateTime
    Property EndDate As Date?
    Property IsError As Boolean
    Property ErrorMessage As String
    Property Session As SessionEntity
    Property Calendar As CalendarEntity
    Property EventCode As String
    Property ParentEventCode As String
    Property EndDateLimit As Date?
    Sub ReadSubItems()
    Property Items As IEnumerable(Of IEventEntity)
    Function AllItems() As IEnumerable(Of IEventEntity)
End Interface
