' Added for 011_DralaZa (ProcessCalendarAction stores the exceptions that the calendar queue carries).
''' <summary>
''' An exception raised in a session, as kept in the calendar database.
''' </summary>
Public Class CalendarException
    Inherits Entity

    <PrimaryKey(AutoIncrement:=True)>
    Public Property ExceptionId As Integer
    Public Property Session As CalendarSession
    Public Property [Date] As Date
    Public Property Message As String
    Public Property FullMessage As String
End Class
