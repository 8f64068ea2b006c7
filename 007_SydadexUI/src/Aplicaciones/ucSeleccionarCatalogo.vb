' Lets the user pick a catalog or cube in two stages: first a scope, then an item within it.
' KryptonListBox1 chooses between repository-wide entries and entries particular to this
' application. Its change handler points the BingoListBox wrapper over KryptonListBox2 at the
' matching collection. Reading CatalogoSeleccionado returns the wrapper's current selection.
Imports Sydadex.BI
Imports Sydadex.UI.Comun

Namespace Aplicaciones
<attBingoForm(BI.Core.TiposBase.Catalogo, "Seleccionar orígen de datos", "Seleccione algún catálogo o cubo como origen de datos de esta aplicación")>
Friend Class ucSeleccionarCatalogo
    Implements IBingoForm
    Private ListaCatalogos As Controles.BingoListBox
    Private Aplicacion As BI.Aplicaciones.Aplicacion

    Public Sub New(ByVal a As BI.Aplicaciones.Aplicacion, ByVal c As BI.Catalogos.Catalogo)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        Aplicacion = a
        ListaCatalogos = New Controles.BingoListBox(KryptonListBox2)
        KryptonListBox1.Items.Clear()
        KryptonListBox1.Items.AddRange(New Object() {"Cubos y catálogos generales", "Cubos particulares de esta aplicación"})
        CatalogoSeleccionado = c
    End Sub
    Property CatalogoSeleccionado() As BI.Catalogos.Catalogo
        Get
            Return ListaCatalogos.ElementoSeleccionado
        End Get
        Set(ByVal value As BI.Catalogos.Catalogo)
            ' For example, a catalog that is particular to the application selects index 1, which
            ' loads Aplicacion.Catalogos. Nothing or a general catalog selects index 0, which
            ' loads Aplicacion.Repo.Catalogos.
            If value Is Nothing Then
                KryptonListBox1.SelectedIndex = 0
            Else
                If value.EsDeAplicacion Then
                    KryptonListBox1.SelectedIndex = 1
                Else
                    KryptonListBox1.SelectedIndex = 0
                End If
            End If
            ' The item is assigned after the scope index so that, when the index actually changes,
            ' the handler has already loaded the right collection.
            ListaCatalogos.ElementoSeleccionado = value
        End Set
    End Property

    Private Sub KryptonListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonListBox1.SelectedIndexChanged
        If KryptonListBox1.SelectedIndex = 0 Then
            ListaCatalogos.ElementoPadre = Aplicacion.Repo.Catalogos
        Else
            ListaCatalogos.ElementoPadre = Aplicacion.Catalogos
        End If
    End Sub

    ''' <summary>
    ''' Always returns True, so accepting is never blocked, even when nothing is selected.
    ''' </summary>
    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        Return True
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub
End Class
End Namespace
