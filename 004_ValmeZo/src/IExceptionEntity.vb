''' <summary>
''' Records an exception of a session: its id, date, short message and full message.
''' </summary>
Public Interface IExceptionEntity
    Property ExceptionId As Integer
    Property Session As SessionEntity
    Property [Date] As Date
    Property Message As String
    Property FullMessage As String
End Interface
