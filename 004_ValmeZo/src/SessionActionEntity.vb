Imports Sydadex.Sql

Public Class SessionActionEntity
    Inherits Entity
    Implements ISessionActionEntity

    <PrimaryKey(AutoIncrement:=True)>
    Public Property ActionId As Integer Implements ISessionActionEntity.ActionId
    Public Property Session As SessionEntity Implements ISessionActionEntity.Session
    Public Property SessionActionType As SessionActionType Implements ISessionActionEntity.SessionActionType
    Public Property [Date] As Date Implements ISessionActionEntity.Date
    Public Property SecondsDuration As Integer? Implements ISessionActionEntity.SecondsDuration
    Public Property [Message] As String Implements ISessionActionEntity.Message

    Sub New()
        ' Every instance is stamped at creation, and Done does not restamp it, so Date marks when
        ' the action began.
        Me.Date = Date.Now
    End Sub

    Sub New(actionType As SessionActionType, Optional message As String = Nothing)
        ' Chaining to the parameterless constructor keeps the creation stamp.
        Me.New
        Me.SessionActionType = actionType
        Me.Message = message
    End Sub

    Sub Done() Implements ISessionActionEntity.Done
        SessionEntity.Current().AddAction(Me)
    End Sub

    Sub SetDurationAndDone() Implements ISessionActionEntity.SetDurationAndDone
        ' The duration is the time elapsed since that creation stamp. CInt rounds to the nearest
        ' whole second and sends halves to the even number, so 2.5 becomes 2 and 3.5 becomes 4.
        Me.SecondsDuration = CInt(Me.Date.SecondsElapsed(2))
        Me.Done()
    End Sub

End Class
