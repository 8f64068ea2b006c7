Imports System.Linq
Imports System.Windows.Forms
Imports Sydadex.BI.Repositorio
Imports Sydadex.UI.Comun
Imports Xunit

Namespace SydadexUI

    ''' <summary>The properties of a new application, filled in by hand.</summary>
    <Collection("Escritorio")>
    Public Class AplicacionTests

        <Fact>
        Public Sub ElBotonDelCatalogoDaSuCatalogoAUnaAplicacionNueva()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim cat = r.Catalogos.NuevoCatalogoRolap()
            frmDesktop.InicializarUI(r)
            Dim ap = r.Aplicaciones.NuevaAplicacion()
            Using tab As New Sydadex.UI.Aplicaciones.FrmTabAplicacion(ap)
                ' The picker is modal: once it shows, the user picks the listed catalog and accepts.
                Dim t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       t.Stop()
                                       Dim dlg = CType(Application.OpenForms.Cast(Of Form).Last, FrmBasico)
                                       CType(dlg.Controls.Find("KryptonListBox2", True).Single, ListBox).SelectedIndex = 0
                                       dlg.btnAceptar.PerformClick()
                                   End Sub
                t.Start()
                ' The catalog text box's ButtonSpec, shown as a button on the box.
                tab.txtCatalogo.Controls.OfType(Of Button).Single.PerformClick()

                Assert.True(tab.Aceptar())
                Assert.Same(cat, ap.Catalogo)
            End Using
        End Sub

        <Fact>
        Public Sub LasColumnasDeEntradaMarcadasSeConservanAlVolverALasAcciones()
            Dim r = Repo.NuevaSolucionEnBlanco()
            Dim ap = r.Aplicaciones.NuevaAplicacion()
            ap.Catalogo = r.Catalogos.NuevoCatalogoRolap()
            frmDesktop.InicializarUI(r)
            Dim panel = ap.Informes.NuevoInforme().PanelesBase().First
            Dim columna = panel.ConsultaPrincipal.ObjetosConsulta.NuevoObjetoConsulta(ap.Catalogo.Objetos.NuevoObjeto(Sydadex.BI.Catalogos.TiposObjetos.ObjetoDimension))
            Using frm As New Sydadex.UI.Aplicaciones.FrmPanelBase(panel), host As New Form
                host.Controls.Add(frm)
                host.Show()
                ' The user checks the column on the actions page, looks at the advanced page and comes back.
                frm.tabPages1.SelectedPage = frm.TabAcciones
                frm.KryptonCheckedListBoxDataInput.SetItemChecked(0, True)
                frm.tabPages1.SelectedPage = frm.TabAvanzado
                frm.tabPages1.SelectedPage = frm.TabAcciones
                Assert.True(frm.KryptonCheckedListBoxDataInput.GetItemChecked(0))
                Assert.True(frm.Aceptar())
                Assert.True(columna.EsDataInput)
            End Using
        End Sub
    End Class
End Namespace
