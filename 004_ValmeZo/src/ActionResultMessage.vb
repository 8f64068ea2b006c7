' Added for 010_TelvoVio (the site builder reports each step as a result with its message).
Partial Public Class ActionResult
    Public Sub New()
    End Sub

    Public Sub New(message As String)
        Me.Message = message
    End Sub
End Class
