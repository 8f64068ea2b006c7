' A user control that lists elements in a BingoListBox and is shown inside FrmBasico with OK and
' Cancel buttons. Abrir returns FrmBasico's result, and the chosen element is then read through
' ElementoSeleccionado, which passes straight to the list.
Imports Sydadex.BI.Core

Namespace Comun
<attBingoForm(TiposBase.Generica, "Seleccionar elemento", "Seleccione un elemento de la lista")>
Partial Friend Class FrmSeleccionarListBox
    Inherits UserControl
    Implements IBingoForm

    Private Lista As Controles.BingoListBox

    Public Function Abrir(tituloCorto As String, titulo As String) As Boolean
        Using f As New FrmBasico(Me)
            f.TituloCorto = tituloCorto
            f.Titulo = titulo
            f.Botones = MsgBoxStyle.OkCancel
            Return f.Abrir
        End Using
    End Function

    Public Sub New(ByVal padre As ClaseBase)
        If padre Is Nothing Then
            Throw New ArgumentNullException("padre")
        End If
        InitializeComponent()
        ' Built after InitializeComponent, because it wraps KryptonListBox1, which only exists
        ' once that call has run.
        Lista = New Controles.BingoListBox(Me.KryptonListBox1, padre)
    End Sub

    Public Property ElementoSeleccionado As ClaseBase
        Get
            Return Lista.ElementoSeleccionado
        End Get
        Set(value As ClaseBase)
            Lista.ElementoSeleccionado = value
        End Set
    End Property

    ''' <summary>
    ''' Accepting puts no condition on the selection, and Cancelar has nothing to undo; the caller
    ''' checks ElementoSeleccionado.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar
    End Sub

End Class
End Namespace
