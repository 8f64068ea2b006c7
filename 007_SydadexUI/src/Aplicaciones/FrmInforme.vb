Imports Sydadex.BI.Aplicaciones
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Controles
Imports Sydadex.BI.Core

Namespace Aplicaciones
<attBingoForm(TiposBase.Informe, "Informe", "Un informe está formado por un conjunto de paneles con información. Defina las características globales de este informe.")> Friend Class FrmInforme : Implements IBingoForm
	Private ucTabInforme As ucTabInforme
	Private Informe As Informe

	Private tvPaneles As BingoTreeView
    Private WithEvents AdminDependencias As BingoListAdmin
	Private TabPermisosInforme As TabPermisosInforme


	Public Sub New(ByVal i As BI.Aplicaciones.Informe)

		' llamada necesaria para el diseñador
		InitializeComponent()

		' usar la propiedad Informe para
		' inicializar el formulario
		Informe = i

		ucTabInforme = New UI.Aplicaciones.ucTabInforme(Informe)
        ucTabInforme.Dock = DockStyle.Fill

        TabGeneral.Controls.Add(ucTabInforme)

        tvPaneles = New BingoTreeView(Informe.Paneles, TiposBase.Panel) With {.Dock = DockStyle.Fill}
        GrupoPaneles.Panel.Controls.Add(tvPaneles)

        tvPaneles.ExpandAll()

        'Depencia
        AdminDependencias = New BingoListAdmin(Informe.Dependencias)
        AdminDependencias.TextoBoton = "Nueva dependencia"
        TabDependencias.Controls.Add(AdminDependencias)

        TabPermisosInforme = New TabPermisosInforme(Informe)
        TabPermisos.Controls.Add(TabPermisosInforme)

        ' The permissions control is still built and added above; this only hides its tab when the
        ' repository turns user management off.
        TabPermisos.Visible = Not Informe.Repo.OcultarGestionUsuarios

	End Sub

	Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
		' Only the general tab decides acceptance; the panels, dependencies and permissions tabs
		' are not checked here.
		Return ucTabInforme.Aceptar()
	End Function

	Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar
	End Sub


    Private Sub AdminDependencias_NuevoElemento(ByVal sender As Object, ByVal e As SydadexEmptyEventArgs) Handles AdminDependencias.NuevoElemento
        ' DirectCast throws if the dependencies UI is not a UIDependencias.
        DirectCast(Informe.Dependencias.UI, UIDependencias).NuevaDependencia()
    End Sub
End Class
End Namespace
