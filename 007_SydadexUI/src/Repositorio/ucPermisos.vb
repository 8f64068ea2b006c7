' Shows a Permisos collection in a reorderable list and adds permissions through a properties
' dialog.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.UI.Controles

Namespace Repositorio
Partial Friend Class ucPermisos

    Dim Permisos As Permisos
    Private Lista As BingoListBox
    Sub New(miPermisos As Permisos)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Permisos = miPermisos
        ' BingoListBox connects the designer list box to the collection.
        Lista = New BingoListBox(KryptonListBox1, Permisos)
        Lista.PermitirReordenar = True
        Me.Dock = DockStyle.Fill
    End Sub

    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs)
        Dim miPermiso = Permisos.NuevoPermiso
        If miPermiso.UI.AbrirPropiedades = False Or miPermiso.Usuario Is Nothing Then miPermiso.EliminaElemento()
    End Sub

    Private Sub btnNuevoPermiso_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevoPermiso.Click
        Dim miPermiso = Permisos.NuevoPermiso
        ' The new permission is removed again when the dialog returns False or no user was
        ' assigned.
        If miPermiso.UI.AbrirPropiedades = False Or miPermiso.Usuario Is Nothing Then miPermiso.EliminaElemento()
    End Sub
End Class
End Namespace
