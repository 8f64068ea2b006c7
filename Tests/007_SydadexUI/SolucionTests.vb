Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Comun
Imports Xunit

Namespace SydadexUI

    ''' <summary>A solution opened in the desktop window.</summary>
    <Collection("Escritorio")>
    Public Class SolucionTests

        <Fact>
        Public Sub MostrarUnInformeSinTocarNadaNoDejaCambiosQueGuardar()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim ap = r.Aplicaciones.NuevaAplicacion()
            ap.Catalogo = r.Catalogos.NuevoCatalogoRolap()
            ap.Informes.NuevoInforme().ActualizarAutomaticamente = True
            ' Shown once (its panel gets its query) and saved; then opened again.
            Using frm As New frmDesktop
                frm.AbrirSolucion(r)
            End Using
            r.Ds.AcceptChanges()
            Using frm As New frmDesktop
                frm.AbrirSolucion(r)
                Assert.NotNull(frm.VisionInformes.InformeActivo)
                Assert.False(r.TieneAlgunCambio)
            End Using
        End Sub
    End Class
End Namespace
