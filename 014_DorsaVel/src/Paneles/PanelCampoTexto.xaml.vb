Imports System.Windows
Imports System.Windows.Controls
Imports ValmeZo

Namespace Paneles
  Public Class PanelCampoTexto
    Property Texto As String
    Property Descripcion As String

    Private Sub New(descripcion As String, titulo As String, defaultValue As String)
      MyBase.New(titulo)
      InitializeComponent()
      Me.Texto = defaultValue
      Me.Descripcion = descripcion
      Me.StartSize = New Size(375, 90)
      Me.DataContext = New Clon(Me)
      IsHeightSizable = False
      AcceptIconVisible = False
      CerrarSinPreguntar = True
    End Sub

    ''' <summary>
    ''' On cancel this returns Nothing, which a caller can tell apart from an accepted empty string.
    ''' The title defaults to "Sydadex".
    ''' </summary>
    Public Shared Function PreguntarTexto(descripcion As String, Optional titulo As String = "Sydadex", Optional defaultValue As String = "") As String
      Dim texto = New PanelCampoTexto(descripcion, titulo, defaultValue)
      Return If(VentanaBase.MostrarVentana(texto), texto.Texto, Nothing)
    End Function

  End Class
End Namespace
