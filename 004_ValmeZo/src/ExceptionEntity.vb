Imports Sydadex.Sql

Public Class ExceptionEntity
    Inherits Entity
    Implements IExceptionEntity

    <PrimaryKey(AutoIncrement:=True)>
    Public Property ExceptionId As Integer Implements IExceptionEntity.ExceptionId
    Public Property Session As SessionEntity Implements IExceptionEntity.Session
    Public Property [Date] As Date Implements IExceptionEntity.Date
    Public Property [Message] As String Implements IExceptionEntity.Message
    Public Property FullMessage As String Implements IExceptionEntity.FullMessage

    Sub New()

    End Sub

    ''' <summary>
    ''' Captures a snapshot when built: the local current time, the session that
    ''' SessionEntity.Current returns, and both the short message and the FullMessage extension text
    ''' of ex.
    ''' </summary>
    Public Sub New(ex As Exception)
        [Date] = Date.Now
        Session = SessionEntity.Current()
        Me.Message = ex.Message
        Me.FullMessage = ex.FullMessage()
    End Sub

End Class
