Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Comun
Imports Xunit

Namespace SydadexUI

    ''' <summary>The catalogs' properties, filled in by hand.</summary>
    <Collection("Escritorio")>
    Public Class CatalogosTests

        <Fact>
        Public Sub ElPropietarioElegidoParaUnCuboSeGuardaAlAceptar()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim origen = r.Catalogos.NuevoCatalogoRolap()
            Dim cubo = r.Catalogos.NuevoCatalogoMolap()
            cubo.CatalogoOrigen = origen
            Dim ana = r.Usuarios.NuevoUsuario()
            frmDesktop.InicializarUI(r)
            Using frm As New Sydadex.UI.Catalogos.FrmCubo(cubo)
                ' What the owner button sets once a user is picked.
                frm.Propietario = ana
                Assert.True(frm.Aceptar())
            End Using
            Assert.Same(ana, cubo.Propietario)
        End Sub

        <Fact>
        Public Sub VerificarSinTablaNoMuestraAviso()
            Using uc As New Sydadex.UI.Catalogos.TabVerificarTabla
                ' Cargar takes no table (its first check lets Nothing through): it threw NullReferenceException
                ' while choosing the warning.
                uc.Cargar(Nothing)
                Assert.Equal(String.Empty, uc.Aviso)
                Assert.False(uc.panelInfoCampos.Visible)
            End Using
        End Sub
    End Class
End Namespace
