Imports ValmeZo
Imports ValmeZo.Language
Imports System.Windows.Controls
Namespace Paneles
  ''' <summary>
  ''' A fixed-size about panel with no accept or cancel buttons, which closes without asking and
  ''' binds its markup to a Clon built from itself.
  ''' </summary>
  Public Class PanelAcercaDe

    Property OpcionesAvanzadas As Boolean

    Sub New(opcionesAvanzadas As Boolean)
      MyBase.New(AboutSydadex)
      ' Stored before InitializeComponent runs, so the value is already set while the XAML markup
      ' loads.
      Me.OpcionesAvanzadas = opcionesAvanzadas
      InitializeComponent()
      IsWidthSizable = False
      IsHeightSizable = False
      MostrarBtnAceptar = False
      MostrarBtnCancelar = False
      CerrarSinPreguntar = True
      ' Bindings resolve against this Clon rather than against the panel itself.
      Me.DataContext = New Clon(Me)
      ' Holding Ctrl+Shift while opening throws an SydadexException on purpose, after setup has
      ' run.
      If Keyboard.Modifiers = (ModifierKeys.Control Or ModifierKeys.Shift) Then
        Throw New Sql.SydadexException(IntentionallyCausedError)
      End If
    End Sub

  End Class
End Namespace
