''' <summary>
''' Records an action of a session with its type, date, optional SecondsDuration and message, plus
''' Done and SetDurationAndDone.
''' </summary>
Public Interface ISessionActionEntity
    Property ActionId As Integer
    Property Session As SessionEntity
    Property SessionActionType As SessionActionType
    Property [Date] As Date
    Property SecondsDuration As Integer?
    Property Message As String
    Sub Done()
    Sub SetDurationAndDone()
End Interface
