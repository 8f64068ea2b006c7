' Dialog form for a report folder that puts a definition tab and a permissions tab, both built
' from the same report, into its tab pages. Accepting returns only the definition tab's result,
' and cancelling does nothing.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

<attBingoForm(TiposBase.Carpeta, "Carpeta", "Defina el nombre de esta carpeta de informes.", FormBorderStyle.FixedDialog)> _
Public Class FrmCarpetaInforme
    Implements IBingoForm

    Dim Informe As BI.Aplicaciones.Informe
    Dim ucTabInforme As Aplicaciones.ucTabInforme
    Dim TabPermisosInforme As TabPermisosInforme

    Public Sub New(ByVal miInforme As BI.Aplicaciones.Informe)

        InitializeComponent()

        Informe = miInforme
        ucTabInforme = New Aplicaciones.ucTabInforme(miInforme)
        TabPermisosInforme = New TabPermisosInforme(miInforme)

        TabDefinicion.Controls.Add(ucTabInforme)
        TabPermisos.Controls.Add(TabPermisosInforme)
    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar

        ' The permissions tab plays no part here, so its state never decides the result.
        Return ucTabInforme.Aceptar

    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub
   
End Class
