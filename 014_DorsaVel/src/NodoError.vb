' Tree node for errors, with an error icon, no drops and one command that shows the stored
' exception.
Imports ValmeZo
Imports ValmeZo.Language

Friend Class NodoError
    Inherits Nodo
    ''' <summary>
    ''' Uses the generic error text as the label and keeps ex for display.
    ''' </summary>
    Sub New(ex As Exception)
        Me.New(Literals._Error)
        Me.Exception = ex
        Me.Comandos = {MostrarCommand}
    End Sub
    Private ReadOnly Exception As Exception
    Private ReadOnly MostrarCommand As New Comando(Literals.Display, AddressOf Mostrar, Nothing)
    Private Sub Mostrar()
        UserInteraction.Box(Me.Exception)
    End Sub
    Sub New(msg As String)
        Me.Texto = msg
        Me.MostrarComoPadre = True
        Me.Icono = Recursos.BitmapImage("/Resources/img/16x16/error.png")
        Me.Dropable = False
        Me.Comandos = {MostrarCommand}
    End Sub
End Class
