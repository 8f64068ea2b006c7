' Shows a wizard step that names a new report and picks its data source. The source can be the
' application's effective catalog, a new MOLAP cube, or any catalog chosen through
' ucSeleccionarCatalogo. Each successful path sets Informe.Catalogo and then calls Aceptar, which
' writes the typed name back to the report and closes the hosting form. Cancelling sets the
' catalog to Nothing instead.
Imports Sydadex.UI.Comun

Namespace Aplicaciones
Friend Class ucAsistenteNuevoInforme
    Private Informe As BI.Aplicaciones.Informe
    Public Sub New(ByVal i As BI.Aplicaciones.Informe)

        ' This call is required by the designer.
        InitializeComponent()
        Informe = i
        txtNombre.Text = Informe.Nombre
        ' With no effective catalog the default button is disabled, so its click handler can never
        ' assign a missing catalog.
        If Informe.AplicacionEfectiva.Catalogo Is Nothing Then
            btnPredeterminado.Enabled = False
        Else
            If Informe.AplicacionEfectiva.Catalogo.EsCubo Then
                btnPredeterminado.Text = String.Format("Utilizar el cubo '{0}'", Informe.AplicacionEfectiva.Catalogo.Nombre)
            Else
                btnPredeterminado.Text = String.Format("Utilizar el catálogo '{0}'", Informe.AplicacionEfectiva.Catalogo.Nombre)
            End If
        End If

    End Sub
    Public Sub Aceptar()
        Informe.Nombre = txtNombre.Text
        ' Aceptar is public and may run while the control has no hosting form, so the close is
        ' guarded.
        If Me.ParentForm IsNot Nothing Then
            Me.ParentForm.Close()
        End If
    End Sub
    Private Sub btnPredeterminado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPredeterminado.Click
        Informe.Catalogo = Informe.AplicacionEfectiva.Catalogo
        Aceptar()
    End Sub
    Private Sub btnCubo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCubo.Click
        Dim c As BI.Catalogos.Catalogo = Informe.AplicacionEfectiva.Catalogos.NuevoCatalogoMolap
        Dim cb As BI.Catalogos.Catalogo = Informe.AplicacionEfectiva.Catalogo
        If cb IsNot Nothing Then
            ' When the current catalog is already a cube, the new cube takes that cube's source
            ' rather than the cube itself, so cubes are never built on top of cubes.
            If cb.EsCubo Then
                c.CatalogoOrigen = cb.CatalogoOrigen
            Else
                c.CatalogoOrigen = cb
            End If
        End If
        ' If the properties dialog is not accepted, the new cube is deleted again so it is not
        ' left in the application's catalogs.
        If c.UI.AbrirPropiedades() Then
            Informe.Catalogo = c
            Aceptar()
        Else
            c.EliminaElemento()
        End If
    End Sub
    Private Sub btnOtro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtro.Click
        ' The selector opens with the current effective catalog preselected, and Using disposes of
        ' it once the dialog returns.
        Using ControlBusqueda As New ucSeleccionarCatalogo(Informe.AplicacionEfectiva, Informe.AplicacionEfectiva.Catalogo)
            If Comun.FrmBasico.Abrir(ControlBusqueda) Then
                Informe.Catalogo = ControlBusqueda.CatalogoSeleccionado
                Aceptar()
            End If
        End Using
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Informe.Catalogo = Nothing
        Me.ParentForm.Close()
    End Sub
End Class
End Namespace
