Namespace Core

  ''' <summary>
  ''' Event data holding one action string, which can still be changed after construction.
  ''' </summary>
  Public Class SydadexAccionEventArgs : Inherits EventArgs

    Public Property Accion As String

    Public Sub New(ByVal accion As String)
      Me.Accion = accion
    End Sub

  End Class

End Namespace
