''' <summary>
''' Carries the exception of a failed database operation to event handlers.
''' </summary>
Public Class DatabaseErrorEventArgs
  Inherits EventArgs
  Public Property Exception As Exception
  Public Sub New(ex As Exception)
    Me.Exception = ex
  End Sub
End Class
