''' <summary>
''' Describes a calendar with its id, name, key, description and optional creation date, finds an
''' EventEntity by code and lists its main events.
''' </summary>
Public Interface ICalendarEntity
    Property CalendarId As Integer
    Property Name As String
    Property SecretKey As String
    Property Description As String
    Property CreationDate As DateTime?
    Function GetEventByCode(eventCode As String) As EventEntity
    ReadOnly Property MainEvents As IEnumerable(Of EventEntity)
End Interface
