' Shows the catalogs of a given Catalogos parent in a list the user can reorder, and opens a
' catalog's properties on double-click. Aceptar always reports success and Cancelar does nothing,
' so this form keeps no pending changes of its own.
Imports Sydadex.UI.Comun
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos

Namespace Catalogos
<Comun.attBingoForm(Sydadex.BI.Core.TiposBase.UI_Catalogo, "Administrador de catálogos", "Desde esta pantalla se pueden modificar las propiedades de los catálogos existentes")> _
Friend Class FrmAdminCatalogos : Implements Comun.IBingoForm

    Private WithEvents Lista As Controles.BingoListBox

    Public Sub New(ByVal c As Sydadex.BI.Catalogos.Catalogos)
        InitializeComponent()

        Me.Lista = New Controles.BingoListBox(Me.KryptonListBox1)
        Me.Lista.ElementoPadre = c
        Me.Lista.PermitirReordenar = True
    End Sub

    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar

    End Sub

    Private Sub Lista_DoubleClick(ByVal sender As Object, ByVal e As Sydadex.BI.Core.SydadexBaseEventArgs) Handles Lista.DoubleClick
        If e.Elemento Is Nothing Then Exit Sub
        Dim UIObj = CType(e.Elemento.UI, UICatalogo)
        ' The permission check uses the same AbrirPropiedades delegate that is then called, so a
        ' user without that permission gets no response to the double-click.
        If UIObj.AutoAcciones.TengoPermiso(New Comun.AddressOfAccion(AddressOf UIObj.AbrirPropiedades)) Then UIObj.AbrirPropiedades()
    End Sub

End Class
End Namespace
