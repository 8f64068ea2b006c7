' A dialog that edits one IFormat, bound through a Clon of the panel. It opens already marked as
' modified.
Imports ValmeZo
Imports ValmeZo.Language
Namespace Paneles
  Public Class PanelSeleccionFormato
    Property Format As IFormat

    Public Sub New(format As IFormat)
      MyBase.New(Literals.FormatSelection)
      InitializeComponent()
      Me.Format = format
      Me.DataContext = New Clon(Me)
      AcceptIconVisible = False
      CerrarSinPreguntar = True
      IsHeightSizable = False
      IsWidthSizable = False
      Modificado = True
    End Sub

  End Class
End Namespace
