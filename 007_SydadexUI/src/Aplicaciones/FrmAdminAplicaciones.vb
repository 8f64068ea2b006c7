' Shows the applications of the collection passed to the constructor in a list the user can
' reorder. Double-clicking an application opens its properties. Accepting always succeeds and
' cancelling does nothing, because edits are made through the list and the property dialogs.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.UI.Controles
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Core

Namespace Aplicaciones
<attBingoForm(TiposBase.Aplicaciones, "Administrador de aplicaciones", "Desde esta pantalla se pueden modificar las propiedades de las aplicaciones existentes")>
Friend Class FrmAdminAplicaciones
    Implements Comun.IBingoForm


    Private WithEvents Lista As BingoListBox

    Public Sub New(ByVal listaAplicaciones As Sydadex.BI.Aplicaciones.Aplicaciones)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Lista = New BingoListBox(KryptonListBox1)
        Lista.ElementoPadre = listaAplicaciones
        Lista.PermitirReordenar = True
    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar

        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

    Private Sub Lista_DoubleClick(sender As Object, e As SydadexBaseEventArgs) Handles Lista.DoubleClick
        If e.Elemento IsNot Nothing Then
            Dim uiaplic As UIAplicacion = CType(e.Elemento.UI, UIAplicacion)
            ' The permission check takes the method itself as a delegate, so the dialog opens only
            ' when AbrirPropiedades is allowed for this application.
            If uiaplic.AutoAcciones.TengoPermiso(AddressOf uiaplic.AbrirPropiedades) Then uiaplic.AbrirPropiedades()
        End If
    End Sub
End Class
End Namespace
