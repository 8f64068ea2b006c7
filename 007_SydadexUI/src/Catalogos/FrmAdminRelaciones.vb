' Lists the relations of a catalogue, opens a relation's properties on double-click, and checks
' all relations on demand. Unlike the libraries form, this list cannot be reordered. The check-all
' action goes through EjecutarAccion, so that wrapper, not the form, decides how the action runs.
Imports System.Windows.Forms
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Controles

Namespace Catalogos
<attBingoForm(TiposBase.Relacion, "Administrador de relaciones", "Desde esta ventana se pueden comprobar todas las relaciones del catálogo. Esta operación puede terdar unos minutos.")> _
Friend Class FrmAdminRelaciones
    Implements IBingoForm

    Dim Relaciones As BI.Catalogos.Relaciones
    Sub New(ByVal r As BI.Catalogos.Relaciones)

        ' This call is required by the designer.
        InitializeComponent()

        Me.Relaciones = r
        Lista = New BingoListBox(KryptonListBox1)
        ' Reordering is not enabled, so the list keeps the order the collection provides.
        Lista.ElementoPadre = r

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Always returns True, so closing never depends on the result of the check.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub
    Private WithEvents Lista As BingoListBox
    Private Sub Lista_DoubleClick(ByVal sender As Object, ByVal e As Global.Sydadex.BI.Core.SydadexBaseEventArgs) Handles Lista.DoubleClick
        ' Does nothing when the event carries no element.
        If Not e.Elemento Is Nothing Then
            Dim ui As UIRelacion = e.Elemento.UI
            ' The method is passed as a delegate so that only a permitted user can open the
            ' properties.
            If ui.AutoAcciones.TengoPermiso(AddressOf ui.AbrirPropiedades) Then
                ui.AbrirPropiedades()
            End If
        End If
    End Sub

    Private Sub btnComprobar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComprobar.Click
        Dim UI As UIRelaciones = Relaciones.UI
        ' ComprobarTodasRelaciones is passed as a delegate rather than called directly, so
        ' EjecutarAccion controls how the action runs.
        UI.EjecutarAccion(AddressOf UI.ComprobarTodasRelaciones)
    End Sub
End Class
End Namespace
