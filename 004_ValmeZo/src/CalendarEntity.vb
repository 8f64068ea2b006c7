Imports System.Runtime.CompilerServices
Imports Sydadex.Sql

Public Class CalendarEntity
    Inherits Entity
    Implements ICalendarEntity

    <PrimaryKey>
    Public Property CalendarId As Integer Implements ICalendarEntity.CalendarId
    Public Property Name As String Implements ICalendarEntity.Name
    Public Property SecretKey As String Implements ICalendarEntity.SecretKey
    Public Property Description As String Implements ICalendarEntity.Description
    Public Property CreationDate As DateTime? Implements ICalendarEntity.CreationDate

    Public Function GetEventByCode(eventCode As String) As EventEntity Implements ICalendarEntity.GetEventByCode
        ' Builds the filter scoped to this calendar, doubling single quotes so the code stays
        ' inside the SQL literal; a null code interpolates as an empty string. SingleOrDefault
        ' returns Nothing when nothing matches and throws if two events share the code.
        Dim ev = Database.GetEntities(Of EventEntity)($"CalendarId={CalendarId} AND EventCode='{eventCode?.Replace("'", "''")}'").SingleOrDefault
        ev?.ReadSubItems()
        Return ev
    End Function

    Public Function GetEventById(eventId As Integer) As EventEntity
        Dim ev = Database.GetEntities(Of EventEntity)($"CalendarId={CalendarId} AND EventId={eventId}").SingleOrDefault
        ' Loads the whole sub-event tree beneath the found event before returning it.
        ev?.ReadSubItems()
        Return ev
    End Function

    Public ReadOnly Property MainEvents As IEnumerable(Of EventEntity) Implements ICalendarEntity.MainEvents
        Get
            ' Returns only top-level events; ToList runs the query once, so enumerating the result
            ' again does not requery.
            Return Children(Of EventEntity)("ParentEventCode IS NULL").ToList
        End Get
    End Property

End Class
