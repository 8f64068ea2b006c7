Imports System.Linq
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Comun
Imports System.Windows.Forms
Imports Sydadex.UI.EditorAplicaciones
Imports Xunit

Namespace SydadexUI

    ''' <summary>The report panels' own controls and dialogs, used as a user uses them.</summary>
    <Collection("Escritorio")>
    Public Class EditorAplicacionesTests

        <Fact>
        Public Sub UnaBusquedaMasLargaEnUnaListaDeMasDe5000ValoresLosEncuentraTodos()
            Using lov As New frmVentanaLov(CType(Nothing, Sydadex.BI.Catalogos.Objeto), "")
                lov.ListaValores = Enumerable.Range(0, 6000).Select(Function(i) CObj("x" & i)).ToList
                ' "x" matches every value: the list shows the first 5001. Typing on narrows to x59, x590..x599 and
                ' x5900..x5999, the last ones beyond those first matches.
                lov.txtBuscar.Text = "x"
                lov.txtBuscar.Text = "x59"
                Assert.Equal(111, lov.KryptonListBox1.Items.Count)
                Assert.Contains("x5999", lov.KryptonListBox1.Items.Cast(Of Object).Select(Function(o) o.ToString))
            End Using
        End Sub

        <Fact>
        Public Sub LoQueSeEscribeEnUnCampoEditableDeUnFormularioLlegaASuFila()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim cat = r.Catalogos.NuevoCatalogoRolap()
            Dim ap = r.Aplicaciones.NuevaAplicacion()
            ap.Catalogo = cat
            ap.Informes.NuevoInforme()
            Using frm As New frmDesktop
                frm.AbrirSolucion(r)
                frm.Show()
                ' The report's first panel shows a data-input column as a form.
                Dim upb = frm.VisionInformes.ucInforme.WorkSpace.ucPanelesBase.First
                Dim oc = upb.PanelBase.ConsultaPrincipal.ObjetosConsulta.NuevoObjetoConsulta
                oc.Objeto = cat.Objetos.NuevoObjeto(TiposObjetos.ObjetoDimension)
                oc.EsDataInput = True
                CType(upb.PanelBase.UI, Sydadex.UI.Aplicaciones.UIPanel).CopiarFormatoPlantilla(r.Plantillas.NuevaPlantilla(Sydadex.BI.Aplicaciones.TiposPresentacion.Formulario))
                Dim uc = CType(upb.ControlPanelBase, ucForm)
                ' Its query's result: one row.
                Dim q = upb.PanelBase.ConsultaPrincipal.NuevaTareaQuery()
                q.DataTable.Columns.Add(oc.CampoAlias, GetType(String))
                q.DataTable.Rows.Add("Madrid")
                q.DataTable.AcceptChanges()
                uc.Actualizar(q)

                ' The user types a new value and leaves the field.
                uc.PanelForm.Controls.OfType(Of TextBox).Single.Text = "Sevilla"
                uc.ValidateChildren()
                Assert.Equal("Sevilla", q.DataTable.Rows(0)(oc.CampoAlias))
            End Using
        End Sub

        <Fact>
        Public Sub AlPasarDeFilaElPanelDeImagenSueltaLaImagenAnterior()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim cat = r.Catalogos.NuevoCatalogoRolap()
            Dim ap = r.Aplicaciones.NuevaAplicacion()
            ap.Catalogo = cat
            ' A report's first panel, whose query has one dimension column: two rows, each the path of an image file.
            Dim pb = ap.Informes.NuevoInforme().PanelesBase.First
            Dim oc = pb.ConsultaPrincipal.ObjetosConsulta.NuevoObjetoConsulta
            oc.Objeto = cat.Objetos.NuevoObjeto(TiposObjetos.ObjetoDimension)
            Dim q = pb.ConsultaPrincipal.NuevaTareaQuery()
            q.DataTable.Columns.Add(oc.CampoAlias, GetType(String))
            Dim ficheros = {IO.Path.GetTempFileName, IO.Path.GetTempFileName}
            Try
                For Each f In ficheros
                    Using b As New Drawing.Bitmap(2, 2)
                        b.Save(f, Drawing.Imaging.ImageFormat.Png)
                    End Using
                    q.DataTable.Rows.Add(f)
                Next
                Using uc As New ucImagen(Nothing, pb)
                    uc.Actualizar(q)
                    Dim primera = uc.PictureBox1.Image
                    Assert.NotNull(primera)
                    uc.BindingSource1.MoveNext()
                    Assert.NotNull(uc.PictureBox1.Image)
                    ' The first row's bitmap is released: a disposed image has no size (it was kept, holding its file).
                    Assert.Throws(Of ArgumentException)(Function() primera.Width)
                End Using
            Finally
                For Each f In ficheros
                    IO.File.Delete(f)
                Next
            End Try
        End Sub

        <Fact>
        Public Sub CopiarUnPanelDeImagenSinImagenNoFalla()
            Using uc As New ucImagen(Nothing, Nothing)
                ' No row has been shown: there is no image to copy (the clipboard threw ArgumentNullException).
                uc.Copiar()
                Assert.Null(uc.PictureBox1.Image)
            End Using
        End Sub
    End Class
End Namespace
