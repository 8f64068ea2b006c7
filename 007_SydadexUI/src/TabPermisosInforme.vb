' Permissions tab for a report that shows the report's permission editor and fills its parent. The
' editor panel is disabled when the report's effective application has SoyPropietario set to
' False.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Permisos
Imports Sydadex.UI.Comun

Public Class TabPermisosInforme

    Dim Informe As BI.Aplicaciones.Informe


    Public Sub New(ByVal miInforme As BI.Aplicaciones.Informe)

        InitializeComponent()

        Informe = miInforme
        PanelPermisos.Controls.Add(New Repositorio.ucPermisos(Informe.Permisos))

        If Not Informe.AplicacionEfectiva.SoyPropietario Then PanelPermisos.Enabled = False

        Me.Dock = DockStyle.Fill
    End Sub

End Class
