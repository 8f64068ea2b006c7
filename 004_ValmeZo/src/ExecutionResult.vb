''' <summary>
''' Pairs a message with a result type so that an operation can report its outcome as one value.
''' </summary>
Public Class ExecutionResult

    Public Property Message As String
    Public Property ResultType As ExecutionResultType

    Public Sub New(ByVal message As String, ByVal resultType As ExecutionResultType)
        Me.Message = message
		Me.ResultType = resultType
	End Sub

End Class
