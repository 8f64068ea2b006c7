''' <summary>
''' Pairs an arbitrary result value with a text message for the caller of a request.
''' </summary>
Public Class RequestResult
    Implements IRequestResult

    Public Property Data As Object Implements IRequestResult.Data
    Public Property Message As String Implements IRequestResult.Message
End Class
