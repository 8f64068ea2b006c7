' Records the outcome of checking a join: message, result type, creation time and optional
' duration. A null or empty message leaves Message as Nothing.
Imports Sydadex.Sql

Public Class JoinVerification
    Implements IJoinVerification

    Public Property Message As String Implements IJoinVerification.Message
    Public Property ResultType As ExecutionResultType Implements IJoinVerification.ResultType
    Public Property [Date] As Date = Date.Now Implements IJoinVerification.[Date]
    Public Property Duration As Nullable(Of Double) Implements IJoinVerification.Duration

    Sub New()
    End Sub

    Sub New(msg As String, result As ExecutionResultType, duration As Double?)
        If msg.NotIsNullOrEmpty Then Me.Message = msg
        Me.ResultType = result
        Me.Duration = duration
    End Sub

End Class
