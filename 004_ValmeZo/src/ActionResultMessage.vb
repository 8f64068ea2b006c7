' A result made empty, or with the message that reports a step.
Partial Public Class ActionResult
    Public Sub New()
    End Sub

    Public Sub New(message As String)
        Me.Message = message
    End Sub
End Class
