' Shows the libraries of a catalogue in a reorderable list and lets the user open a library's
' properties or create a new one. Work on the data goes through the UI objects that the business
' objects expose; the form itself only forwards events to them.
Imports System.Windows.Forms
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Controles

Namespace Catalogos
<attBingoForm(TiposBase.Relacion, "Administrador de librerías", "Desde esta pantalla se pueden modificar las librerías de este catálogo")> _
Friend Class FrmAdminLibrerias
    Implements IBingoForm

    Dim Librerias As BI.Catalogos.Librerias
    Sub New(ByVal c As BI.Catalogos.Librerias)

        ' This call is required by the designer.
        InitializeComponent()

        Me.Librerias = c
        ' This must come after InitializeComponent, because KryptonListBox1 is created there.
        ' Setting ElementoPadre ties the list to the collection that was passed in.
        Lista = New BingoListBox(KryptonListBox1)
        Lista.ElementoPadre = c
        Lista.PermitirReordenar = True
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Always returns True and Cancelar does nothing, so closing the form needs no validation or
    ''' rollback.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub
    Private WithEvents Lista As BingoListBox
    Private Sub Lista_DoubleClick(ByVal sender As Object, ByVal e As Global.Sydadex.BI.Core.SydadexBaseEventArgs) Handles Lista.DoubleClick
        ' Skips the click when the event carries no element.
        If Not e.Elemento Is Nothing Then
            Dim ui As UILibreria = e.Elemento.UI
            ' The method itself is passed as a delegate, so the permission check applies to that
            ' exact action.
            If ui.AutoAcciones.TengoPermiso(AddressOf ui.AbrirPropiedades) Then
                ui.AbrirPropiedades()
            End If
        End If
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        ' Creating the library is handed to the collection's own UI object.
        Dim UI As UILibrerias = Librerias.UI
        UI.NuevaLibreria()
    End Sub
End Class
End Namespace
